Namespace AEDB
Friend Class prvGXTransactionDetails

'---------------------------------------------------------------------------------------
' Procedure : Insert
' Purpose   : Inserts a single instance of clsGXTransactionDetails into
'             the data store.
'---------------------------------------------------------------------------------------
'
Public Shared Function Insert(ByRef obj As clsGXTransactionDetails) As Integer
Dim intResult As Integer
Dim strSQL As String

' A preset RowID or TransactionDetailID is kept. Only empty keys get a new GUID. Because obj is
' passed ByRef, the assigned keys are visible to the caller after the call, even if the insert
' then fails.
If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid

' Setting TransactionDetailID before Insert lets a caller link other rows (for example
' DetailRowParentID) to this detail ahead of time.
If obj.TransactionDetailID = String.Empty Then obj.TransactionDetailID = glbConnections.Connection.GetGuid

strSQL = "INSERT INTO [TransactionDetails] ("
strSQL = strSQL & "[RowID],"
strSQL = strSQL & "[TransactionDetailID],"
strSQL = strSQL & "[TransactionID],"
strSQL = strSQL & "[TransactionDetailType],"
strSQL = strSQL & "[AccountID],"
strSQL = strSQL & "[ContactID],"
strSQL = strSQL & "[Description],"
strSQL = strSQL & "[Quantity],"
strSQL = strSQL & "[QuantityLabel],"
strSQL = strSQL & "[Amount],"
strSQL = strSQL & "[ScreenAmount],"
strSQL = strSQL & "[GSTAmount],"
strSQL = strSQL & "[ScreenGSTAmount],"
strSQL = strSQL & "[PSTAmount],"
strSQL = strSQL & "[ScreenPSTAmount],"
strSQL = strSQL & "[PSTUsed],"
strSQL = strSQL & "[ScreenPSTUsed],"
strSQL = strSQL & "[ScreenPSTChecked],"
strSQL = strSQL & "[GSTUsed],"
strSQL = strSQL & "[TaxCode],"
strSQL = strSQL & "[DetailRowOrder],"
strSQL = strSQL & "[DetailRowGroup],"
strSQL = strSQL & "[DetailRowParentID],"
strSQL = strSQL & "[DetailRowType],"
strSQL = strSQL & "[GSTRemittanceID],"
strSQL = strSQL & "[PSTRemittanceID],"
strSQL = strSQL & "[Column],"
strSQL = strSQL & "[CapitalAssetID],"
strSQL = strSQL & "[InventoryTransactionType],"
strSQL = strSQL & "[AgriStabilityCommodityID],"
strSQL = strSQL & "[TransactionDetailIDBeingReversed],"
strSQL = strSQL & "[TransactionIDBeingPaidOff],"
strSQL = strSQL & "[ItemClearedOnBankRec]) VALUES ("
' Foreign-key columns go through DbStringFK here, in Update and in the ByX finders. The remaining
' columns go through DbString. A column switched to the other helper must be switched in all three
' places so that stored values and lookups keep matching.
strSQL = strSQL & utlData.DbString(obj.RowID) & ","
strSQL = strSQL & utlData.DbString(obj.TransactionDetailID) & ","
strSQL = strSQL & utlData.DbStringFK(obj.TransactionID) & ","
strSQL = strSQL & utlData.DbString(obj.TransactionDetailType) & ","
strSQL = strSQL & utlData.DbStringFK(obj.AccountID) & ","
strSQL = strSQL & utlData.DbStringFK(obj.ContactID) & ","
strSQL = strSQL & utlData.DbString(obj.Description) & ","
strSQL = strSQL & utlData.DbString(obj.Quantity) & ","
strSQL = strSQL & utlData.DbString(obj.QuantityLabel) & ","
strSQL = strSQL & utlData.DbString(obj.Amount) & ","
strSQL = strSQL & utlData.DbString(obj.ScreenAmount) & ","
strSQL = strSQL & utlData.DbString(obj.GSTAmount) & ","
strSQL = strSQL & utlData.DbString(obj.ScreenGSTAmount) & ","
strSQL = strSQL & utlData.DbString(obj.PSTAmount) & ","
strSQL = strSQL & utlData.DbString(obj.ScreenPSTAmount) & ","
strSQL = strSQL & utlData.DbString(obj.PSTUsed) & ","
strSQL = strSQL & utlData.DbString(obj.ScreenPSTUsed) & ","
strSQL = strSQL & utlData.DbString(obj.ScreenPSTChecked) & ","
strSQL = strSQL & utlData.DbString(obj.GSTUsed) & ","
strSQL = strSQL & utlData.DbString(obj.TaxCode) & ","
strSQL = strSQL & utlData.DbString(obj.DetailRowOrder) & ","
strSQL = strSQL & utlData.DbString(obj.DetailRowGroup) & ","
strSQL = strSQL & utlData.DbStringFK(obj.DetailRowParentID) & ","
strSQL = strSQL & utlData.DbString(obj.DetailRowType) & ","
strSQL = strSQL & utlData.DbStringFK(obj.GSTRemittanceID) & ","
strSQL = strSQL & utlData.DbStringFK(obj.PSTRemittanceID) & ","
strSQL = strSQL & utlData.DbString(obj.Column) & ","
strSQL = strSQL & utlData.DbStringFK(obj.CapitalAssetID) & ","
strSQL = strSQL & utlData.DbString(obj.InventoryTransactionType) & ","
strSQL = strSQL & utlData.DbStringFK(obj.AgriStabilityCommodityID) & ","
strSQL = strSQL & utlData.DbStringFK(obj.TransactionDetailIDBeingReversed) & ","
strSQL = strSQL & utlData.DbStringFK(obj.TransactionIDBeingPaidOff) & ","
strSQL = strSQL & utlData.DbString(obj.ItemClearedOnBankRec) & ");"

' Execute's return value is passed back as the affected-row count. QuickInsert treats anything
' above zero as success.
intResult = glbConnections.Connection.Execute(strSQL)
Return intResult

End Function

'---------------------------------------------------------------------------------------
' Procedure : Update
' Purpose   : Updates an existing instance of clsGXTransactionDetails in
'             the data store.
'---------------------------------------------------------------------------------------
'
Public Shared Function Update(ByRef obj As clsGXTransactionDetails) As Integer
Dim intResult As Integer
Dim strSQL As String

' RowID and TransactionDetailID are not in the SET list, so neither key ever changes on update.
' The row is found by TransactionDetailID alone. When no row has that id, nothing is written or
' inserted.
strSQL = "UPDATE [TransactionDetails] SET "
strSQL = strSQL & "[TransactionID] = " & utlData.DbStringFK(obj.TransactionID) & ","
strSQL = strSQL & "[TransactionDetailType] = " & utlData.DbString(obj.TransactionDetailType) & ","
strSQL = strSQL & "[AccountID] = " & utlData.DbStringFK(obj.AccountID) & ","
strSQL = strSQL & "[ContactID] = " & utlData.DbStringFK(obj.ContactID) & ","
strSQL = strSQL & "[Description] = " & utlData.DbString(obj.Description) & ","
strSQL = strSQL & "[Quantity] = " & utlData.DbString(obj.Quantity) & ","
strSQL = strSQL & "[QuantityLabel] = " & utlData.DbString(obj.QuantityLabel) & ","
strSQL = strSQL & "[Amount] = " & utlData.DbString(obj.Amount) & ","
strSQL = strSQL & "[ScreenAmount] = " & utlData.DbString(obj.ScreenAmount) & ","
strSQL = strSQL & "[GSTAmount] = " & utlData.DbString(obj.GSTAmount) & ","
strSQL = strSQL & "[ScreenGSTAmount] = " & utlData.DbString(obj.ScreenGSTAmount) & ","
strSQL = strSQL & "[PSTAmount] = " & utlData.DbString(obj.PSTAmount) & ","
strSQL = strSQL & "[ScreenPSTAmount] = " & utlData.DbString(obj.ScreenPSTAmount) & ","
strSQL = strSQL & "[PSTUsed] = " & utlData.DbString(obj.PSTUsed) & ","
strSQL = strSQL & "[ScreenPSTUsed] = " & utlData.DbString(obj.ScreenPSTUsed) & ","
strSQL = strSQL & "[ScreenPSTChecked] = " & utlData.DbString(obj.ScreenPSTChecked) & ","
strSQL = strSQL & "[GSTUsed] = " & utlData.DbString(obj.GSTUsed) & ","
strSQL = strSQL & "[TaxCode] = " & utlData.DbString(obj.TaxCode) & ","
strSQL = strSQL & "[DetailRowOrder] = " & utlData.DbString(obj.DetailRowOrder) & ","
strSQL = strSQL & "[DetailRowGroup] = " & utlData.DbString(obj.DetailRowGroup) & ","
strSQL = strSQL & "[DetailRowParentID] = " & utlData.DbStringFK(obj.DetailRowParentID) & ","
strSQL = strSQL & "[DetailRowType] = " & utlData.DbString(obj.DetailRowType) & ","
strSQL = strSQL & "[GSTRemittanceID] = " & utlData.DbStringFK(obj.GSTRemittanceID) & ","
strSQL = strSQL & "[PSTRemittanceID] = " & utlData.DbStringFK(obj.PSTRemittanceID) & ","
strSQL = strSQL & "[Column] = " & utlData.DbString(obj.Column) & ","
strSQL = strSQL & "[CapitalAssetID] = " & utlData.DbStringFK(obj.CapitalAssetID) & ","
strSQL = strSQL & "[InventoryTransactionType] = " & utlData.DbString(obj.InventoryTransactionType) & ","
strSQL = strSQL & "[AgriStabilityCommodityID] = " & utlData.DbStringFK(obj.AgriStabilityCommodityID) & ","
strSQL = strSQL & "[TransactionDetailIDBeingReversed] = " & utlData.DbStringFK(obj.TransactionDetailIDBeingReversed) & ","
strSQL = strSQL & "[TransactionIDBeingPaidOff] = " & utlData.DbStringFK(obj.TransactionIDBeingPaidOff) & ","
strSQL = strSQL & "[ItemClearedOnBankRec] = " & utlData.DbString(obj.ItemClearedOnBankRec)
strSQL = strSQL & GetPkWhereClause(obj)

intResult = glbConnections.Connection.Execute(strSQL)
Return intResult

End Function

'---------------------------------------------------------------------------------------
' Procedure : GetSelectString
' Purpose   : Returns the string to be executed against the DB for selecting.
'---------------------------------------------------------------------------------------
'
Private Shared Function GetSelectString( _
strWhere As String, _
strOrderBy As String, _
intRows As Integer) _
As String
Dim strSQL As String

strSQL = GetSelectString(strWhere, strOrderBy)

' Add top clause
strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)

Return strSQL

End Function

''' <summary>
''' The column order here fixes the ordinals MapToObject reads, 0 for RowID through 32 for
''' ItemClearedOnBankRec. A new column must be added at the same position here, in MapToObject, and
''' in the TDI list in GetPerishableSql.
''' </summary>
Private Shared Function GetSelectString( _
strWhere As String, _
strOrderBy As String) _
As String
Dim strSQL As String

strSQL = "SELECT "
strSQL = strSQL & "[RowID], " _
& "[TransactionDetailID], " _
& "[TransactionID], " _
& "[TransactionDetailType], " _
& "[AccountID], " _
& "[ContactID], " _
& "[Description], " _
& "[Quantity], " _
& "[QuantityLabel], " _
& "[Amount], " _
& "[ScreenAmount], " _
& "[GSTAmount], " _
& "[ScreenGSTAmount], " _
& "[PSTAmount], " _
& "[ScreenPSTAmount], " _
& "[PSTUsed], " _
& "[ScreenPSTUsed], " _
& "[ScreenPSTChecked], " _
& "[GSTUsed], " _
& "[TaxCode], " _
& "[DetailRowOrder], " _
& "[DetailRowGroup], " _
& "[DetailRowParentID], " _
& "[DetailRowType], " _
& "[GSTRemittanceID], " _
& "[PSTRemittanceID], " _
& "[Column], " _
& "[CapitalAssetID], " _
& "[InventoryTransactionType], " _
& "[AgriStabilityCommodityID], " _
& "[TransactionDetailIDBeingReversed], " _
& "[TransactionIDBeingPaidOff], " _
& "[ItemClearedOnBankRec] "

strSQL = strSQL & "FROM [TransactionDetails]"

' An empty strWhere or strOrderBy adds no clause. Len of Nothing is 0, so Nothing behaves the
' same. Both strings are inserted verbatim, so callers must pass valid SQL.
If Len(strWhere) > 0 Then strSQL = strSQL & " WHERE " & strWhere
If Len(strOrderBy) > 0 Then strSQL = strSQL & " ORDER BY " & strOrderBy

Return strSQL

End Function

'---------------------------------------------------------------------------------------
' Procedure : Exists
' Purpose   : Primary key exist test.
'---------------------------------------------------------------------------------------
'
Public Shared Function Exists( _
strTransactionDetailID As String) _
 As Boolean
Dim strSQL As String
Dim intResult As Integer

strSQL = String.Empty

strSQL = "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID)

intResult = Count(strSQL)

Return intResult > 0

End Function

'---------------------------------------------------------------------------------------
' Procedure : Count
' Purpose   : Counts existing instances of clsGXTransactionDetails in
'             the data store.
'---------------------------------------------------------------------------------------
Public Shared Function Count( _
strWhere As String) _
 As Integer
Dim strTable As String
Dim intResult As Integer

strTable = "[TransactionDetails]"

' An empty filter is passed straight through. CountAll relies on it meaning every row.
intResult = glbConnections.Connection.Count(strTable, strWhere)

Return intResult

End Function

Private Shared Function GetPkWhereClause( _
ByRef obj As clsGXTransactionDetails) _
 As String
Dim strOutput As String

strOutput = " WHERE "

' The primary key is TransactionDetailID alone. RowID plays no part in updates or deletes.
strOutput = strOutput & "[TransactionDetailID] = " & utlData.DbString(obj.TransactionDetailID)

Return strOutput

End Function

'---------------------------------------------------------------------------------------
' Procedure : GetDataReader
' Purpose   : Gets a data reader against the database.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetDataReader(strWhere As String, _
 strOrderBy As String) _
 As clsDbReader
Dim strSQL As String

strSQL = GetSelectString(strWhere, strOrderBy)

' The caller owns the returned reader and must close it. The list and dictionary builders in this
' class close it after their loop.
GetDataReader = glbConnections.Connection.GetDataReader(strSQL)

End Function

Public Shared Function GetDataReader(strWhere As String, _
 strOrderBy As String, intRows As Integer) _
 As clsDbReader
Dim strSQL As String

strSQL = GetSelectString(strWhere, strOrderBy, intRows)

GetDataReader = glbConnections.Connection.GetDataReader(strSQL)

End Function

Public Shared Function GetDataSet(strWhere As String, _
 strOrderBy As String) _
 As DataSet
Dim strSQL As String

strSQL = GetSelectString(strWhere, strOrderBy)

GetDataSet = glbConnections.Connection.GetDataset(strSQL)

End Function

'---------------------------------------------------------------------------------------
' Procedure : MapToObject
' Purpose   : Maps the current reader row to an object.
'---------------------------------------------------------------------------------------
'
Protected Shared Function MapToObject( _
 ByRef rdr As clsDbReader _
) As clsGXTransactionDetails
' Ordinals 0 to 32 must match both the select list in GetSelectString and the TDI column list in
' GetPerishableSql. A shift in any of the three fills the wrong properties without raising an
' error.
Dim obj As New clsGXTransactionDetails

With rdr
 .MapValue(obj.RowID, 0)
 .MapValue(obj.TransactionDetailID, 1)
 .MapValue(obj.TransactionID, 2)
 .MapValue(obj.TransactionDetailType, 3)
 .MapValue(obj.AccountID, 4)
 .MapValue(obj.ContactID, 5)
 .MapValue(obj.Description, 6)
 .MapValue(obj.Quantity, 7)
 .MapValue(obj.QuantityLabel, 8)
 .MapValue(obj.Amount, 9)
 .MapValue(obj.ScreenAmount, 10)
 .MapValue(obj.GSTAmount, 11)
 .MapValue(obj.ScreenGSTAmount, 12)
 .MapValue(obj.PSTAmount, 13)
 .MapValue(obj.ScreenPSTAmount, 14)
 .MapValue(obj.PSTUsed, 15)
 .MapValue(obj.ScreenPSTUsed, 16)
 .MapValue(obj.ScreenPSTChecked, 17)
 .MapValue(obj.GSTUsed, 18)
 .MapValue(obj.TaxCode, 19)
 .MapValue(obj.DetailRowOrder, 20)
 .MapValue(obj.DetailRowGroup, 21)
 .MapValue(obj.DetailRowParentID, 22)
 .MapValue(obj.DetailRowType, 23)
 .MapValue(obj.GSTRemittanceID, 24)
 .MapValue(obj.PSTRemittanceID, 25)
 .MapValue(obj.Column, 26)
 .MapValue(obj.CapitalAssetID, 27)
 .MapValue(obj.InventoryTransactionType, 28)
 .MapValue(obj.AgriStabilityCommodityID, 29)
 .MapValue(obj.TransactionDetailIDBeingReversed, 30)
 .MapValue(obj.TransactionIDBeingPaidOff, 31)
 .MapValue(obj.ItemClearedOnBankRec, 32)

End With

Return obj

End Function

'---------------------------------------------------------------------------------------
' Procedure : QuickInsert
' Purpose   : Inserts a clsGXTransactionDetails to the data store if and only if
'             it passes IsValidForInsertUpdateGen(). Returns the object with its key
'             values updated or nothing on fail.
'---------------------------------------------------------------------------------------
'
Public Shared Function QuickInsert(ByRef obj As clsGXTransactionDetails) As clsGXTransactionDetails
' If it's not valid, get outta here...
If Not obj.IsValidForInsertUpdateGen() Then
 ' Validation fails before Insert runs, so an invalid object returns Nothing with its keys
 ' untouched and nothing written.
 Return Nothing

End If

' Try to insert it, on success, give 'em the object...
If Insert(obj) > 0 Then
 Return obj

End If

 ' Reached when Insert affected no rows. By then Insert may already have assigned new keys to obj,
 ' even though Nothing is returned.
 Return Nothing

End Function

'----------------------------- BEGIN GEN METHODS ---------------------------

'---------------------------------------------------------------------------------------
' Function  : GetHashTable
' Purpose   : Returns a HashTable of objects.
'----------------------------------------------------------------------------------------
Public Shared Function GetHashTable(strWhere As String, _
 strOrderBy As String) _
As Hashtable
Dim hshOutput As New Hashtable
Dim rdr As clsDbReader
Dim obj As clsGXTransactionDetails

rdr = GetDataReader(strWhere, strOrderBy)
While rdr.Read
 obj = MapToObject(rdr)
 ' Hashtable.Add throws on a duplicate GetListKey, so every row in the result must have a distinct
 ' list key.
 hshOutput.Add(obj.GetListKey, obj)

End While
rdr.Close()

Return hshOutput

End Function

'---------------------------------------------------------------------------------------
' Function  : GetArrayList
' Purpose   : Returns an Arraylist of objects.
'----------------------------------------------------------------------------------------
Public Shared Function GetArrayList(strWhere As String, _
 strOrderBy As String) _
As Collections.ArrayList
Dim obj As clsGXTransactionDetails
Dim rdr As clsDbReader
Dim lst As New Collections.ArrayList

rdr = GetDataReader(strWhere, strOrderBy)
While rdr.Read
 obj = MapToObject(rdr)
 lst.Add(obj)

End While
rdr.Close()

Return lst

End Function

'---------------------------------------------------------------------------------------
' Function  : GetList
' Purpose   : Returns a List(of ) of objects.
'----------------------------------------------------------------------------------------
Public Shared Function GetList(strWhere As String, _
 strOrderBy As String) _
As  List(Of clsGXTransactionDetails)
Dim lst As New List(Of clsGXTransactionDetails)
Dim rdr As clsDbReader

rdr = GetDataReader(strWhere, strOrderBy)
While rdr.Read
 lst.Add(MapToObject(rdr))

End While
rdr.Close()

Return lst

End Function

'---------------------------------------------------------------------------------------
' Function  : GetTopList
' Purpose   : Returns the top x number of rows in an list of objects.
'----------------------------------------------------------------------------------------
Public Shared Function GetTopList( _
strWhere As String, _
strOrderBy As String, _
intRows As Integer) _
As List(Of clsGXTransactionDetails)
Dim lst As New List(Of clsGXTransactionDetails)
Dim rdr As clsDbReader

rdr = GetDataReader(strWhere, strOrderBy, intRows)
While rdr.Read
 lst.Add(MapToObject(rdr))

End While
rdr.Close()

Return lst

End Function

'---------------------------------------------------------------------------------------
' Function  : GetListAll
' Purpose   : Returns a list of all objects.
'----------------------------------------------------------------------------------------
Public Shared Function GetListAll() As List(Of clsGXTransactionDetails)
' Rows come back ordered by DetailRowOrder, the same order the ByX list finders use.
Return GetList("", "[DetailRowOrder]")

End Function

'---------------------------------------------------------------------------------------
' Function  : GetDictionary
' Purpose   : Returns a Dictionary(of , ) of objects.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionary( _
strWhere As String, _
strOrderBy As String) _
 As Dictionary(Of String, clsGXTransactionDetails)
Dim obj As clsGXTransactionDetails
Dim rdr As clsDbReader
Dim dtcOutput As New Dictionary(Of String, clsGXTransactionDetails)

rdr = GetDataReader(strWhere, strOrderBy)
While rdr.Read
 obj = MapToObject(rdr)
 ' Dictionary.Add throws on a duplicate GetListKey, as in GetHashTable.
 dtcOutput.Add(obj.GetListKey, obj)

End While
rdr.Close()

Return dtcOutput

End Function

'---------------------------------------------------------------------------------------
' Function  : GetDictionaryAll
' Purpose   : Returns a Dictionary of all objects.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryAll() _
 As Dictionary(Of String, clsGXTransactionDetails)
Return GetDictionary("", "[DetailRowOrder]")

End Function

'---------------------------------------------------------------------------------------
' Function  : CountAll
' Purpose   : Counts all rows in the table.
'----------------------------------------------------------------------------------------
Public Shared Function CountAll() As Integer
Return Count("")

End Function

'---------------------------------------------------------------------------------------
' Function  : GetByKey
' Purpose   : Return an object based strictly on parameters that match the primary key.
'---------------------------------------------------------------------------------------
Public Shared Function GetByKey( _
strTransactionDetailID As String _
) As clsGXTransactionDetails
Dim strWhere As String
Dim rdr As clsDbReader
Dim obj As clsGXTransactionDetails = Nothing

strWhere = String.Empty

' Under VB string comparison, Nothing equals String.Empty, so both return Nothing without
' querying.
If strTransactionDetailID = String.Empty Then
Return Nothing
End If

strWhere = "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID)

rdr = GetDataReader(strWhere, String.Empty)

' The loop keeps the last row read. Since TransactionDetailID is the key, that is the only row.
' When no row matches, obj stays Nothing.
While rdr.Read()
 obj = MapToObject(rdr)

End While

rdr.Close()

Return obj

End Function


'---------------------------------------------------------------------------------------
' Function  : GetByRowID
' Purpose   : Return an object based strictly on parameters that match the row id.
' Note      : This is as often as possible a quicker method to find a single record
'             from the table.
'---------------------------------------------------------------------------------------
Public Shared Function GetByRowID( _
strRowID As String _
) As clsGXTransactionDetails
Dim strWhere As String
Dim rdr As clsDbReader
Dim obj As clsGXTransactionDetails = Nothing

strWhere = String.Empty

' Unlike GetByKey, there is no empty check here, so an empty id is still sent as a filter. When no
' row matches, the result is Nothing.
strWhere = "[RowID] = " & utlData.DbString(strRowID)

rdr = GetDataReader(strWhere, String.Empty)

While rdr.Read()
 obj = MapToObject(rdr)

End While

rdr.Close()

Return obj

End Function


'---------------------------------------------------------------------------------------
' Function  : DeleteByKey
' Purpose   : Deletes an object based strictly on parameters that match the primary key.
'---------------------------------------------------------------------------------------
Private Shared Function DeleteByKey( _
strTransactionDetailID As String _
) As Integer
Dim strSQL As String
Dim intResult As Integer

strSQL = "DELETE FROM [TransactionDetails] WHERE "
strSQL = strSQL & "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID)

' Execute the string.
intResult = glbConnections.Connection.Execute(strSQL)

' return result for fail or success.
Return intResult

End Function

'---------------------------------------------------------------------------------------
' Function  : Delete
' Purpose   : Deletes an object based on the parameters of the object.
'---------------------------------------------------------------------------------------
Public Shared Function Delete(ByRef obj As clsGXTransactionDetails) As Integer

' Only TransactionDetailID is used. The other fields of obj do not limit the delete.
Return DeleteByKey(obj.TransactionDetailID)

End Function


'---------------------------------------------------------------------------------------
' Function  : DeleteWhere
' Purpose   : Deletes all objects that match the given where clause.
' Note      : Sends a delete command for each member of GetList. This is potentially
'             slow and is only run if we get no choice in the matter.
'---------------------------------------------------------------------------------------
Public Shared Function DeleteWhere(strWhere As String) As Integer
Dim obj As clsGXTransactionDetails
Dim intCount As Integer

' Matching rows are loaded in full and then deleted one at a time by key. The result is the sum of
' the per-row counts, so rows that vanish in between add 0.
For Each obj In GetList(strWhere, "")
 intCount = intCount + Delete(obj)

Next

Return intCount

End Function

'---------------------------------------------------------------------------------------
' Function  : DeleteAll
' Purpose   : Deletes all records in the table.
'---------------------------------------------------------------------------------------
Public Shared Function DeleteAll() As Integer

' An empty filter lists every row, so this removes the whole table one row at a time.
Return DeleteWhere("")

End Function


'----------------------------- END GEN METHODS ---------------------------

'-------------------------- BEGIN FINDER METHODS -------------------------


'---------------------------------------------------------------------------------------
' Function  : CountByTransactionID
' Purpose   : Counts all rows in the table that match the value of TransactionID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function CountByTransactionID( _
strTransactionID As String) _
As Integer

' The value is formatted with DbStringFK, the same helper Insert used to store it.
Return glbConnections.Connection.Count("[TransactionDetails]", "[TransactionID] = " & utlData.DbStringFK(strTransactionID))

End Function

'---------------------------------------------------------------------------------------
' Function  : GetListByTransactionID
' Purpose   : Returns a list that matches the value of TransactionID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetListByTransactionID( _
strTransactionID As String) _
As List(Of clsGXTransactionDetails)

Return GetList("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "[DetailRowOrder]")

End Function

'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByTransactionID
' Purpose   : Returns a dictionary of objects that match the value of TransactionID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryByTransactionID( _
strTransactionID As String) _
As Dictionary(Of String, clsGXTransactionDetails)

Return GetDictionary("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")

End Function

'---------------------------------------------------------------------------------------
' Function  : DeleteByTransactionID
' Purpose   : Deletes all rows in the table that match the value of TransactionID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function DeleteByTransactionID( _
strTransactionID As String) _
As Integer

Return DeleteWhere("[TransactionID] = " & utlData.DbStringFK(strTransactionID))

End Function


'---------------------------------------------------------------------------------------
' Function  : CountByAccountID
' Purpose   : Counts all rows in the table that match the value of AccountID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function CountByAccountID( _
strAccountID As String) _
As Integer

Return glbConnections.Connection.Count("[TransactionDetails]", "[AccountID] = " & utlData.DbStringFK(strAccountID))

End Function

'---------------------------------------------------------------------------------------
' Function  : GetListByAccountID
' Purpose   : Returns a list that matches the value of AccountID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetListByAccountID( _
strAccountID As String) _
As List(Of clsGXTransactionDetails)

Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "[DetailRowOrder]")

End Function

'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByAccountID
' Purpose   : Returns a dictionary of objects that match the value of AccountID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryByAccountID( _
strAccountID As String) _
As Dictionary(Of String, clsGXTransactionDetails)

Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")

End Function

'---------------------------------------------------------------------------------------
' Function  : DeleteByAccountID
' Purpose   : Deletes all rows in the table that match the value of AccountID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function DeleteByAccountID( _
strAccountID As String) _
As Integer

Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))

End Function


'---------------------------------------------------------------------------------------
' Function  : CountByContactID
' Purpose   : Counts all rows in the table that match the value of ContactID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function CountByContactID( _
strContactID As String) _
As Integer

Return glbConnections.Connection.Count("[TransactionDetails]", "[ContactID] = " & utlData.DbStringFK(strContactID))

End Function

'---------------------------------------------------------------------------------------
' Function  : GetListByContactID
' Purpose   : Returns a list that matches the value of ContactID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetListByContactID( _
strContactID As String) _
As List(Of clsGXTransactionDetails)

Return GetList("[ContactID] = " & utlData.DbStringFK(strContactID), "[DetailRowOrder]")

End Function

'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByContactID
' Purpose   : Returns a dictionary of objects that match the value of ContactID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryByContactID( _
strContactID As String) _
As Dictionary(Of String, clsGXTransactionDetails)

Return GetDictionary("[ContactID] = " & utlData.DbStringFK(strContactID), "")

End Function

'---------------------------------------------------------------------------------------
' Function  : DeleteByContactID
' Purpose   : Deletes all rows in the table that match the value of ContactID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function DeleteByContactID( _
strContactID As String) _
As Integer

Return DeleteWhere("[ContactID] = " & utlData.DbStringFK(strContactID))

End Function

'---------------------------------------------------------------------------------------
' Function  : CountByDetailRowParentID
' Purpose   : Counts all rows in the table that match the value of DetailRowParentID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function CountByDetailRowParentID( _
strDetailRowParentID As String) _
As Integer

Return glbConnections.Connection.Count("[TransactionDetails]", "[DetailRowParentID] = " & utlData.DbStringFK(strDetailRowParentID))

End Function


'---------------------------------------------------------------------------------------
' Function  : GetListByDetailRowParentID
' Purpose   : Returns a list that matches the value of DetailRowParentID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetListByDetailRowParentID( _
strDetailRowParentID As String) _
As List(Of clsGXTransactionDetails)

Return GetList("[DetailRowParentID] = " & utlData.DbStringFK(strDetailRowParentID), "[DetailRowOrder]")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByDetailRowParentID
' Purpose   : Returns a dictionary of objects that match the value of DetailRowParentID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryByDetailRowParentID( _
strDetailRowParentID As String) _
As Dictionary(Of String, clsGXTransactionDetails)

Return GetDictionary("[DetailRowParentID] = " & utlData.DbStringFK(strDetailRowParentID), "")

End Function


'---------------------------------------------------------------------------------------
' Function  : DeleteByDetailRowParentID
' Purpose   : Deletes all rows in the table that match the value of DetailRowParentID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function DeleteByDetailRowParentID( _
strDetailRowParentID As String) _
As Integer

Return DeleteWhere("[DetailRowParentID] = " & utlData.DbStringFK(strDetailRowParentID))

End Function

'---------------------------------------------------------------------------------------
' Function  : CountByGSTRemittanceID
' Purpose   : Counts all rows in the table that match the value of GSTRemittanceID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function CountByGSTRemittanceID( _
strGSTRemittanceID As String) _
As Integer

Return glbConnections.Connection.Count("[TransactionDetails]", "[GSTRemittanceID] = " & utlData.DbStringFK(strGSTRemittanceID))

End Function


'---------------------------------------------------------------------------------------
' Function  : GetListByGSTRemittanceID
' Purpose   : Returns a list that matches the value of GSTRemittanceID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetListByGSTRemittanceID( _
strGSTRemittanceID As String) _
As List(Of clsGXTransactionDetails)

Return GetList("[GSTRemittanceID] = " & utlData.DbStringFK(strGSTRemittanceID), "[DetailRowOrder]")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByGSTRemittanceID
' Purpose   : Returns a dictionary of objects that match the value of GSTRemittanceID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryByGSTRemittanceID( _
strGSTRemittanceID As String) _
As Dictionary(Of String, clsGXTransactionDetails)

Return GetDictionary("[GSTRemittanceID] = " & utlData.DbStringFK(strGSTRemittanceID), "")

End Function


'---------------------------------------------------------------------------------------
' Function  : DeleteByGSTRemittanceID
' Purpose   : Deletes all rows in the table that match the value of GSTRemittanceID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function DeleteByGSTRemittanceID( _
strGSTRemittanceID As String) _
As Integer

Return DeleteWhere("[GSTRemittanceID] = " & utlData.DbStringFK(strGSTRemittanceID))

End Function

'---------------------------------------------------------------------------------------
' Function  : CountByPSTRemittanceID
' Purpose   : Counts all rows in the table that match the value of PSTRemittanceID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function CountByPSTRemittanceID( _
strPSTRemittanceID As String) _
As Integer

Return glbConnections.Connection.Count("[TransactionDetails]", "[PSTRemittanceID] = " & utlData.DbStringFK(strPSTRemittanceID))

End Function


'---------------------------------------------------------------------------------------
' Function  : GetListByPSTRemittanceID
' Purpose   : Returns a list that matches the value of PSTRemittanceID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetListByPSTRemittanceID( _
strPSTRemittanceID As String) _
As List(Of clsGXTransactionDetails)

Return GetList("[PSTRemittanceID] = " & utlData.DbStringFK(strPSTRemittanceID), "[DetailRowOrder]")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByPSTRemittanceID
' Purpose   : Returns a dictionary of objects that match the value of PSTRemittanceID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryByPSTRemittanceID( _
strPSTRemittanceID As String) _
As Dictionary(Of String, clsGXTransactionDetails)

Return GetDictionary("[PSTRemittanceID] = " & utlData.DbStringFK(strPSTRemittanceID), "")

End Function


'---------------------------------------------------------------------------------------
' Function  : DeleteByPSTRemittanceID
' Purpose   : Deletes all rows in the table that match the value of PSTRemittanceID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function DeleteByPSTRemittanceID( _
strPSTRemittanceID As String) _
As Integer

Return DeleteWhere("[PSTRemittanceID] = " & utlData.DbStringFK(strPSTRemittanceID))

End Function


'---------------------------------------------------------------------------------------
' Function  : CountByCapitalAssetID
' Purpose   : Counts all rows in the table that match the value of CapitalAssetID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function CountByCapitalAssetID( _
strCapitalAssetID As String) _
As Integer

Return glbConnections.Connection.Count("[TransactionDetails]", "[CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID))

End Function


'---------------------------------------------------------------------------------------
' Function  : GetListByCapitalAssetID
' Purpose   : Returns a list that matches the value of CapitalAssetID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetListByCapitalAssetID( _
strCapitalAssetID As String) _
As List(Of clsGXTransactionDetails)

Return GetList("[CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID), "[DetailRowOrder]")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByCapitalAssetID
' Purpose   : Returns a dictionary of objects that match the value of CapitalAssetID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryByCapitalAssetID( _
strCapitalAssetID As String) _
As Dictionary(Of String, clsGXTransactionDetails)

Return GetDictionary("[CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID), "")

End Function


'---------------------------------------------------------------------------------------
' Function  : DeleteByCapitalAssetID
' Purpose   : Deletes all rows in the table that match the value of CapitalAssetID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function DeleteByCapitalAssetID( _
strCapitalAssetID As String) _
As Integer

Return DeleteWhere("[CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID))

End Function


'---------------------------------------------------------------------------------------
' Function  : CountByAgriStabilityCommodityID
' Purpose   : Counts all rows in the table that match the value of AgriStabilityCommodityID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function CountByAgriStabilityCommodityID( _
strAgriStabilityCommodityID As String) _
As Integer

Return glbConnections.Connection.Count("[TransactionDetails]", "[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))

End Function


'---------------------------------------------------------------------------------------
' Function  : GetListByAgriStabilityCommodityID
' Purpose   : Returns a list that matches the value of AgriStabilityCommodityID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetListByAgriStabilityCommodityID( _
strAgriStabilityCommodityID As String) _
As List(Of clsGXTransactionDetails)

Return GetList("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), "[DetailRowOrder]")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByAgriStabilityCommodityID
' Purpose   : Returns a dictionary of objects that match the value of AgriStabilityCommodityID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryByAgriStabilityCommodityID( _
strAgriStabilityCommodityID As String) _
As Dictionary(Of String, clsGXTransactionDetails)

Return GetDictionary("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), "")

End Function


'---------------------------------------------------------------------------------------
' Function  : DeleteByAgriStabilityCommodityID
' Purpose   : Deletes all rows in the table that match the value of AgriStabilityCommodityID
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function DeleteByAgriStabilityCommodityID( _
strAgriStabilityCommodityID As String) _
As Integer

Return DeleteWhere("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))

End Function


'---------------------------------------------------------------------------------------
' Function  : CountByTransactionDetailIDBeingReversed
' Purpose   : Counts all rows in the table that match the value of TransactionDetailIDBeingReversed
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function CountByTransactionDetailIDBeingReversed( _
strTransactionDetailIDBeingReversed As String) _
As Integer

Return glbConnections.Connection.Count("[TransactionDetails]", "[TransactionDetailIDBeingReversed] = " & utlData.DbStringFK(strTransactionDetailIDBeingReversed))

End Function


'---------------------------------------------------------------------------------------
' Function  : GetListByTransactionDetailIDBeingReversed
' Purpose   : Returns a list that matches the value of TransactionDetailIDBeingReversed
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetListByTransactionDetailIDBeingReversed( _
strTransactionDetailIDBeingReversed As String) _
As List(Of clsGXTransactionDetails)

Return GetList("[TransactionDetailIDBeingReversed] = " & utlData.DbStringFK(strTransactionDetailIDBeingReversed), "[DetailRowOrder]")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByTransactionDetailIDBeingReversed
' Purpose   : Returns a dictionary of objects that match the value of TransactionDetailIDBeingReversed
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryByTransactionDetailIDBeingReversed( _
strTransactionDetailIDBeingReversed As String) _
As Dictionary(Of String, clsGXTransactionDetails)

Return GetDictionary("[TransactionDetailIDBeingReversed] = " & utlData.DbStringFK(strTransactionDetailIDBeingReversed), "")

End Function


'---------------------------------------------------------------------------------------
' Function  : DeleteByTransactionDetailIDBeingReversed
' Purpose   : Deletes all rows in the table that match the value of TransactionDetailIDBeingReversed
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function DeleteByTransactionDetailIDBeingReversed( _
strTransactionDetailIDBeingReversed As String) _
As Integer

Return DeleteWhere("[TransactionDetailIDBeingReversed] = " & utlData.DbStringFK(strTransactionDetailIDBeingReversed))

End Function


'---------------------------------------------------------------------------------------
' Function  : CountByTransactionIDBeingPaidOff
' Purpose   : Counts all rows in the table that match the value of TransactionIDBeingPaidOff
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function CountByTransactionIDBeingPaidOff( _
strTransactionIDBeingPaidOff As String) _
As Integer

Return glbConnections.Connection.Count("[TransactionDetails]", "[TransactionIDBeingPaidOff] = " & utlData.DbStringFK(strTransactionIDBeingPaidOff))

End Function


'---------------------------------------------------------------------------------------
' Function  : GetListByTransactionIDBeingPaidOff
' Purpose   : Returns a list that matches the value of TransactionIDBeingPaidOff
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetListByTransactionIDBeingPaidOff( _
strTransactionIDBeingPaidOff As String) _
As List(Of clsGXTransactionDetails)

Return GetList("[TransactionIDBeingPaidOff] = " & utlData.DbStringFK(strTransactionIDBeingPaidOff), "[DetailRowOrder]")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByTransactionIDBeingPaidOff
' Purpose   : Returns a dictionary of objects that match the value of TransactionIDBeingPaidOff
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function GetDictionaryByTransactionIDBeingPaidOff( _
strTransactionIDBeingPaidOff As String) _
As Dictionary(Of String, clsGXTransactionDetails)

Return GetDictionary("[TransactionIDBeingPaidOff] = " & utlData.DbStringFK(strTransactionIDBeingPaidOff), "")

End Function


'---------------------------------------------------------------------------------------
' Function  : DeleteByTransactionIDBeingPaidOff
' Purpose   : Deletes all rows in the table that match the value of TransactionIDBeingPaidOff
'             in the method call.
'----------------------------------------------------------------------------------------
Public Shared Function DeleteByTransactionIDBeingPaidOff( _
strTransactionIDBeingPaidOff As String) _
As Integer

Return DeleteWhere("[TransactionIDBeingPaidOff] = " & utlData.DbStringFK(strTransactionIDBeingPaidOff))

End Function


'---------------------------------------------------------------------------------------
' Function  : GetByTransactionIDDetailRowOrder
' Purpose   : Get a row bases on all parts of the compound indices designated.
'---------------------------------------------------------------------------------------
Public Shared Function GetByTransactionIDDetailRowOrder( _
strTransactionID As String _
, intDetailRowOrder As Integer _
) As clsGXTransactionDetails
Dim strWhere As String
Dim rdr As clsDbReader
Dim obj As clsGXTransactionDetails = Nothing

strWhere = String.Empty

' The loop below keeps the last match. When no detail has this TransactionID and DetailRowOrder
' pair, the result is Nothing.
strWhere = "[TransactionID] = " & utlData.DbString(strTransactionID) & " AND "
strWhere = strWhere & "[DetailRowOrder] = " & utlData.DbString(intDetailRowOrder)

rdr = GetDataReader(strWhere, String.Empty)

While rdr.Read()
 obj = MapToObject(rdr)

End While

rdr.Close()

Return obj

End Function


'---------------------------------------------------------------------------------------
' Function  : CheckForTaxRemittanceTransactions
' Purpose   : True if (1) any transactions which were manually entered,
'             (2) between the start and end dates for the current tax remittance,
'             (3) with a GST/PST amount in the remittance account, and
'             (4) the transaction is a type with a GST/PST part, and
'             (5) any transaction detail lines involving the tax type are unchecked.
'---------------------------------------------------------------------------------------
'
Public Shared Function CheckForTaxRemittanceTransactions( _
strTaxType As String, _
dtmStartDate As Date, _
dtmCutoffDate As Date, _
strTaxPaidAcctID As String, _
strTaxReceivedAcctID As String) _
As Boolean
' strTaxType is spliced into column names, so "GST" reads [GSTRemittanceID] and [GSTUsed], and
' "PST" reads the PST pair. Only those two values name existing columns; any other text makes the
' statement fail. Returns True when at least one joined detail row matches, so one bad line is
' enough to block the remittance.
Dim strSQL As String = String.Empty

strSQL = "SELECT COUNT([Transactions].[TransactionID]) FROM [Transactions] "
strSQL = strSQL & "INNER JOIN  [TransactionDetails] ON "
strSQL = strSQL & "[TransactionDetails].[TransactionID] = [Transactions].[TransactionID] "
' A NULL remittance ID means the detail has not yet been attached to a remittance of this tax
' type. Details already attached are never counted again.
strSQL = strSQL & "WHERE [TransactionDetails].[" & strTaxType & "RemittanceID] IS NULL AND "
' Details whose transaction has ScreenEnteredWith = "SY" are left out, whatever their tax flags or
' accounts.
strSQL = strSQL & "(NOT [Transactions].[ScreenEnteredWith] = " & utlData.DbString("SY") & ") AND"
' These inclusive compares (<= and >=) on dates cannot normally be done with most datetime
' types, but is acceptable in this case. Besides, <= and >= should be correct, not "less than
' the next midnight on the cutoff date"!!!
strSQL = strSQL & "([Transactions].[TransactionDate] >= " & utlData.DbStringDateTime(dtmStartDate) & " AND "
strSQL = strSQL & "[Transactions].[TransactionDate] <= " & utlData.DbStringDateTime(dtmCutoffDate) & ") AND "
strSQL = strSQL & "(([TransactionDetails].[AccountID] = " & _
    utlData.DbString(strTaxPaidAcctID) & " OR "
strSQL = strSQL & "[TransactionDetails].[AccountID] = " & _
    utlData.DbString(strTaxReceivedAcctID) & ") OR "
' Because SQL evaluates AND before OR, this last group reads as: posted to either tax account, OR
' (the tax-used flag is Y or Z AND the detail type is I, K, F or J). A detail on a tax account
' qualifies whatever its type or flag. Moving a parenthesis here changes which transactions block
' a remittance.
strSQL = strSQL & "[TransactionDetails].[" & strTaxType & "Used] IN (" & _
    utlData.DbString("Y") & "," & _
    utlData.DbString("Z") & ") AND "
strSQL = strSQL & "([TransactionDetails].[TransactionDetailType] IN (" & _
    utlData.DbString("I") & "," & _
    utlData.DbString("K") & "," & _
    utlData.DbString("F") & "," & _
    utlData.DbString("J") & ")))"

Return glbConnections.Connection.GetItemInteger(strSQL) > 0

End Function


'---------------------------------------------------------------------------------------
' Function  : UpdateTaxRemittanceIDs
' Purpose   : Sets the PST or GST remittance ID on all transactions.
'---------------------------------------------------------------------------------------
'
Public Shared Function UpdateTaxRemittanceIDs( _
strTaxType As String, _
strRemittanceID As String, _
strTransDetailIDs As String) _
As Boolean
Dim strSQL As String = String.Empty

strSQL = "UPDATE [TransactionDetails]"
' strTaxType picks the column the same way as in CheckForTaxRemittanceTransactions, so it must be
' "GST" or "PST". strTransDetailIDs goes into IN (...) exactly as given, so the caller must pass a
' comma-separated list of ids that are already quoted for SQL, with at least one entry. Returns
' True when at least one row changed. Returns False when no listed id exists.
strSQL = strSQL & " SET [" & strTaxType & "RemittanceID] = " & utlData.DbString(strRemittanceID)
strSQL = strSQL & " WHERE [TransactionDetailID] IN (" & strTransDetailIDs & ")"

Return glbConnections.Connection.Execute(strSQL) > 0

End Function


'---------------------------------------------------------------------------------------
' Function  : GetListByTransactionIDAndTransactionDetailTypes
' Purpose   : Sends back optional list of transaction detail types for a given transaction.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetListByTransactionIDAndTransactionDetailTypes(ByVal strTransactionID As String, _
ParamArray astrTransactionDetailType As String()) As List(Of clsGXTransactionDetails)
Dim strWhere As String

' With no types supplied, the ParamArray is a zero-length array, so no IN clause is added and
' every detail of the transaction is returned.
strWhere = "TransactionID = " & utlData.DbString(strTransactionID)

' Add each of the supplied types to the where clause.
If astrTransactionDetailType.Length > 0 Then
    strWhere = strWhere & " AND TransactionDetailType IN (" & utlData.DbStringList(astrTransactionDetailType) & ")"
End If

Return GetList(strWhere, "")

End Function

'---------------------------------------------------------------------------------------
' Function  : AccountsPayableActivityExists
' Purpose   : Checks to see if there is any Accounts Payable activity
'---------------------------------------------------------------------------------------
'
Public Shared Function AccountsPayableActivityExists() As Boolean


Dim strSQL = String.Empty

' This counts joined rows, not distinct contacts. Any single detail linked to a contact flagged as
' an active supplier makes the result True.
strSQL = "SELECT Count([Contacts].[ContactId]) "
strSQL = strSQL & "FROM [Contacts] INNER JOIN [TransactionDetails] ON [Contacts].[ContactId] = [TransactionDetails].[ContactId] "
strSQL = strSQL & "WHERE [Contacts].[IsActiveSupplier] = " & utlData.DbString(True)

Return glbConnections.Connection.GetItemInteger(strSQL) > 0

End Function

Public Shared Function AccountsReceivableActivityExists() As Boolean

Dim strSQL = String.Empty

' The same test as AccountsPayableActivityExists, but against contacts flagged as active
' customers.
strSQL = "SELECT Count([Contacts].[ContactId]) "
strSQL = strSQL & "FROM [Contacts] INNER JOIN [TransactionDetails] ON [Contacts].[ContactId] = [TransactionDetails].[ContactId] "
strSQL = strSQL & "WHERE [Contacts].[IsActiveCustomer] = " & utlData.DbString(True)

Return glbConnections.Connection.GetItemInteger(strSQL) > 0

End Function

Public Shared Function CurrentEarningsActivityExists() As Boolean

Dim strSql = String.Empty
strSql = "SELECT Count([TransactionDetails].[TransactionDetailID]) "
strSql = strSql & "FROM [TransactionDetails], [Transactions] "
strSql = strSql & "WHERE [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
' BETWEEN is inclusive, so account numbers 400000 and 599999 both count. The comma join with the
' equality test leaves out details that have no matching transaction.
strSql = strSql & "[TransactionDetails].[AccountID] IN (SELECT [AccountID] FROM [Accounts] WHERE [AccountNumber] BETWEEN 400000 And 599999)"

Return glbConnections.Connection.GetItemInteger(strSql) > 0

End Function


'---------------------------------------------------------------------------------------
' Function  : ContainsAccount
' Purpose   : Does this detail use the given account?
'---------------------------------------------------------------------------------------
'
Public Shared Function ContainsAccount(ByVal strAccountID As String) As Boolean

' True as soon as one detail of any kind, including a reversal, uses the account.
Return Count("[AccountID] = " & utlData.DbString(strAccountID)) > 0

End Function


'---------------------------------------------------------------------------------------
' Function  : GetCountInventoryWithoutDetail
' Purpose   : Finds the number of details in the given account that have no detail.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetCountInventoryWithoutDetail(ByVal strAccountID As String) As Integer
Dim strWhere As String

strWhere = "[AccountID] = " & utlData.DbString(strAccountID)
' A detail counts when it is missing either value, not only both. Details on reversing
' transactions are never counted.
strWhere = strWhere & " AND ([AgriStabilityCommodityID] IS NULL OR [InventoryTransactionType] IS NULL)"
strWhere = strWhere & " AND " & NoReversalsSql()

Return Count(strWhere)

End Function


'---------------------------------------------------------------------------------------
' Function    : GetListByAccountID
' Description : List of details by account id.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetListByAccountID(ByVal strAccountID As String, ByVal blnNoReversals As Boolean) As List(Of clsGXTransactionDetails)
Dim strWhere As String

strWhere = "[AccountID] = " & utlData.DbString(strAccountID)

If blnNoReversals = True Then
 strWhere = strWhere & " AND " & NoReversalsSql()
End If

Return GetList(strWhere, "")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetDictionaryByAccountIDAndDate
' Purpose   : Returns all the details that post against the given account id
'             on transactions between the given dates. Including opening balances.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetDictionaryByAccountIDAndDate(ByVal strAccountID As String, ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnNoReversals As Boolean) As Dictionary(Of String, clsGXTransactionDetails)
Dim strWhere As String

strWhere = "[AccountID] = " & utlData.DbString(strAccountID)
strWhere = strWhere & " AND [TransactionID] IN "
' Both date bounds are inclusive. No IsOpeningBalance test is applied, so opening balances in the
' range are included.
strWhere = strWhere & " (SELECT [TransactionID] FROM [Transactions] WHERE [TransactionDate] >= " & utlData.DbString(dtmMinDate) _
& " AND [TransactionDate] <= " & utlData.DbString(dtmMaxDate) & ") "

If blnNoReversals = True Then
 strWhere = strWhere & " AND " & NoReversalsSql()
End If

Return GetDictionary(strWhere, "")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetListByAccountIDAndDate
' Purpose   : Returns all the details that post against the given account id
'             on transactions between the given dates. Including opening balances.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetListByAccountIDAndDate(ByVal strAccountID As String, ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnNoReversals As Boolean) As List(Of clsGXTransactionDetails)
Dim strWhere As String

strWhere = "[AccountID] = " & utlData.DbString(strAccountID)
strWhere = strWhere & " AND [TransactionID] IN "
' The filter matches GetDictionaryByAccountIDAndDate, but the result is a list, so duplicate list
' keys do not matter here.
strWhere = strWhere & " (SELECT [TransactionID] FROM [Transactions] WHERE [TransactionDate] >= " & utlData.DbString(dtmMinDate) _
& " AND [TransactionDate] <= " & utlData.DbString(dtmMaxDate) & ") "

If blnNoReversals = True Then
 strWhere = strWhere & " AND " & NoReversalsSql()
End If

Return GetList(strWhere, "")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetUnreconciledListByAccountIDAndDate
' Purpose   : Returns all the details that post against the given account id on 
'             non-opening transactions between on or before the given date
'             that have not been marked as redconciled.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetUnreconciledListByAccountIDAndDate(ByVal strAccountID As String, ByVal dtmAsAtDate As Date) As List(Of clsGXTransactionDetails)
Dim strWhere As New Text.StringBuilder

' Rows where ItemClearedOnBankRec is NULL fail the <> 'Y' test under SQL comparison rules, so they
' are left out along with the cleared ones.
strWhere.AppendFormat("[AccountID] = {0} AND [ItemClearedOnBankRec] <> 'Y'", utlData.DbString(strAccountID))
strWhere.AppendFormat(" AND [TransactionID] IN (SELECT [TransactionID] FROM [Transactions] WHERE [TransactionDate] <= {0} ", utlData.DbString(dtmAsAtDate))
' This closes the Transactions subquery. Opening-balance transactions are excluded, and the date
' bound is inclusive of dtmAsAtDate.
strWhere.AppendFormat(" AND [IsOpeningBalance] = {0} )", utlData.DbString(False))
' Only details on transactions that reverse another are dropped. The original transaction that was
' reversed is still listed.
strWhere.AppendFormat(" AND {0}", NoReversalsSql)

Return GetList(strWhere.ToString, "")

End Function


'---------------------------------------------------------------------------------------
' Function  : GetUnreconciledReversedListByAccountIDAndDate
' Purpose   : Returns all the details that post against the given account id on 
'             non-opening transactions between on or before the given date
'             that have not been marked as redconciled, but whose reversal has.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetUnreconciledReversedListByAccountIDAndDate(ByVal strAccountID As String, ByVal dtmAsAtDate As Date) As List(Of clsGXTransactionDetails)
Dim strWhere As New Text.StringBuilder

strWhere.AppendFormat("[AccountID] = {0} AND [ItemClearedOnBankRec] <> 'Y'", utlData.DbString(strAccountID))
strWhere.AppendFormat(" AND [TransactionID] IN (SELECT [TransactionID] FROM [Transactions] WHERE [TransactionDate] <= {0} ", utlData.DbString(dtmAsAtDate))
strWhere.AppendFormat(" AND [IsOpeningBalance] = {0} )", utlData.DbString(False))
' This list takes the opposite approach to GetUnreconciledListByAccountIDAndDate. It keeps only
' details that reverse a detail on the same account that is already cleared, and it does not apply
' NoReversalsSql.
strWhere.AppendFormat(" AND [TransactionDetailIdBeingReversed] IN (SELECT [TransactionDetailID] FROM [TransactionDetails] WHERE [AccountID] = {0} AND [ItemClearedOnBankRec] = 'Y' )", utlData.DbString(strAccountID))

Return GetList(strWhere.ToString, "")

End Function


'---------------------------------------------------------------------------------------
' Function  : NoReversalsSql
' Purpose   : Appses some sql to a list of details to preclude rerversed transactions
'---------------------------------------------------------------------------------------
'
Public Shared Function NoReversalsSql() As String
' Keeps only details whose transaction has no TransactionIDBeingReversed, meaning the transaction
' does not itself reverse another. The returned text is a bare predicate with leading and trailing
' spaces, so callers supply the " AND " and need no extra spacing.
Return " [TransactionID] IN (SELECT [TransactionID] FROM [Transactions] WHERE [TransactionIDBeingReversed] IS NULL) "
End Function


'---------------------------------------------------------------------------------------
' Function  : GetLastAgriStabilityCommodityIDUsedByAccountID
' Purpose   : Finds the last used Agristability Commodity ID for the passed account ID.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetLastAgriStabilityCommodityIDUsedByAccountID(ByVal strAccountID As String) As String
Dim strSQL As String

' TOP(1) with AuditNumber DESC picks the row with the highest AuditNumber. Details without a
' commodity are skipped, so an older detail that has one can win.
strSQL = "SELECT TOP(1) [AgristabilityCommodityID] "
strSQL = strSQL & "FROM "
strSQL = strSQL & "    [Transactions], "
strSQL = strSQL & "    [TransactionDetails] "
strSQL = strSQL & "WHERE "
strSQL = strSQL & "    [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND "
strSQL = strSQL & "    [TransactionDetails].[AccountID] = " & utlData.DbString(strAccountID) & " AND "
strSQL = strSQL & "    [AgriStabilityCommodityID] IS NOT NULL "
strSQL = strSQL & "ORDER BY "
strSQL = strSQL & "    [AuditNumber] DESC "

Return glbConnections.Connection.GetItemString(strSQL)

End Function

'---------------------------------------------------------------------------------------
' Function  : GetListByCapitalAssetID
' Purpose   : Returns the purchases or disposal transactions for the given capital asset.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetListByCapitalAssetID(ByVal strCapitalAssetID As String, ByVal blnPurchases As Boolean) As List(Of clsGXTransactionDetails)
Dim strWhere As String

' Purchases by type "C"
' Disposals by type "F"
If blnPurchases = True Then
 strWhere = "[TransactionDetailType] = " & utlData.DbString("C")
Else
 strWhere = "[TransactionDetailType] = " & utlData.DbString("F")
End If

' The capital asset filter goes through DbStringFK, as in the other CapitalAssetID finders.
strWhere = strWhere & " AND [CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID)

Return GetList(strWhere, String.Empty)

End Function


'---------------------------------------------------------------------------------------
' Function  : GetListAgristabilityPerishableDetails
' Purpose   : Returns the selection of perishable details for reporting.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetListAgristabilityPerishableDetails() As List(Of clsGXTransactionDetails)
Dim lst As New List(Of clsGXTransactionDetails)
Dim rdr As clsDbReader

' This reader runs GetPerishableSql directly rather than GetSelectString, so MapToObject depends
' on the TDI column list there staying in the 33-column order.
Dim strSQL As String = GetPerishableSql()

rdr = glbConnections.Connection.GetDataReader(strSQL)
While rdr.Read
 lst.Add(MapToObject(rdr))
End While
rdr.Close()

Return lst

End Function


'---------------------------------------------------------------------------------------
' Function  : GetPerishableSql
' Purpose   : Finds the sql for the perishable report.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetPerishableSql() As String
Dim strSql As String

strSql = "Select "
' Every fragment is joined with vbTab and has no trailing space, so the tab is the only separator
' between clauses. Removing it runs keywords together. The TDI columns must stay in MapToObject
' order.
strSql = strSql & vbTab & "TDI.[RowID], TDI.[TransactionDetailID], TDI.[TransactionID], TDI.[TransactionDetailType], TDI.[AccountID], TDI.[ContactID], TDI.[Description], TDI.[Quantity], TDI.[QuantityLabel], TDI.[Amount], TDI.[ScreenAmount], TDI.[GSTAmount], TDI.[ScreenGSTAmount], TDI.[PSTAmount], TDI.[ScreenPSTAmount], TDI.[PSTUsed], TDI.[ScreenPSTUsed], TDI.[ScreenPSTChecked], TDI.[GSTUsed], TDI.[TaxCode], TDI.[DetailRowOrder], TDI.[DetailRowGroup], TDI.[DetailRowParentID], TDI.[DetailRowType], TDI.[GSTRemittanceID], TDI.[PSTRemittanceID], TDI.[Column], TDI.[CapitalAssetID], TDI.[InventoryTransactionType], TDI.[AgriStabilityCommodityID], TDI.[TransactionDetailIDBeingReversed], TDI.[TransactionIDBeingPaidOff], TDI.[ItemClearedOnBankRec] "
strSql = strSql & vbTab & "From AgriStabilityPEIPerishableSales P"
strSql = strSql & vbTab & "join TransactionDetails TD"
strSql = strSql & vbTab & "    On P.TransactionDetailID = TD.TransactionDetailID"
strSql = strSql & vbTab & "join Accounts A on TD.AccountID = A.AccountID"
' These are left joins, so a perishable sale whose account has no linked inventory account still
' yields a row, with every TDI column NULL. A sale joins to every detail on its inventory account,
' so one sale can produce many rows.
strSql = strSql & vbTab & "left join Accounts AI On A.AccountID = AI.InventoryAccountID"
strSql = strSql & vbTab & "left join TransactionDetails TDI On TDI.AccountID = AI.AccountID"
strSql = strSql & vbTab & "Order By A.AgriStabilityCommodityType, TD.AgristabilityCommodityID, InventoryTransactionType "

Return strSql

End Function


'---------------------------------------------------------------------------------------
' Function  : HasOpeningBalance
' Purpose   : Checks to see if there is an opening balance for the given account.
'---------------------------------------------------------------------------------------
'
Public Shared Function HasOpeningBalance(ByVal strAccountID As String) As Boolean
Dim strWhere As String = String.Empty

' Only type "O" details count. Transactions dated in the first year do not count here, unlike the
' next method.
strWhere = "[TransactionDetailType] = " & utlData.DbString("O") & " AND "
strWhere = strWhere & "[AccountID] = " & utlData.DbString(strAccountID)

Return Count(strWhere) > 0

End Function


'---------------------------------------------------------------------------------------
' Function  : HasOpeningBalanceOrFirstYearTransaction
' Purpose   : Checks to see if there is an opening balance for the given account, or a
'             transactions in the first year of the fiscal.
'---------------------------------------------------------------------------------------
'
Public Shared Function HasOpeningBalanceOrFirstYearTransaction(ByVal strAccountID As String) As Boolean
Dim objFiscalYear As clsGXFiscalYears
Dim strWhere As String = String.Empty

' "First year" means anything dated on or before the end of the least recent fiscal year. There is
' no lower bound, so earlier-dated transactions count as well.
objFiscalYear = mgrGXFiscalYears.GetLeastRecentFiscalYear()
strWhere = "[AccountID] = " & utlData.DbString(strAccountID) & " AND "
strWhere = strWhere & "([TransactionDetailType] = " & utlData.DbString("O") & " OR "
strWhere = strWhere & "[TransactionID] IN (SELECT [TransactionID] FROM [Transactions] WHERE [TransactionDate] <= " & utlData.DbString(objFiscalYear.FiscalYearEnd) & "))"

Return Count(strWhere) > 0

End Function


'---------------------------------------------------------------------------------------
' Function    : FormatDate
' Description : Date formatted to locale.
'---------------------------------------------------------------------------------------
'
Public Function FormatDate(ByVal objDate As Date) As String

' This is the only instance method in the class, so it needs an instance. English puts the month
' name first with a comma. Otherwise the day comes first and there is no comma.
If glbCulture.IsEnglish = True Then
 Return Format(objDate, "MMMM d, yyyy")
Else
 Return Format(objDate, "d MMMM yyyy")
End If

End Function


'---------------------------------------------------------------------------------------
' Function    : GetListByInventoryDetailType
' Description : List of details by inventory type.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetListByInventoryDetailType(ByVal sInvTransType As String) As List(Of clsGXTransactionDetails)
' Sorted by TransactionID, so details come grouped by transaction, not in DetailRowOrder.
Return GetList("InventoryTransactionType = " & utlData.DbString(sInvTransType), "TransactionID")
End Function


'---------------------------------------------------------------------------------------
' Function    : GetDictionaryAgristabilityPayablesReceivablesDetails
' Description : Details that make up the agristability supplementary report.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetDictionaryAgristabilityPayablesReceivablesDetails() As Dictionary(Of String, List(Of clsGXTransactionDetails))
Dim strSQL As String
Dim col As New Dictionary(Of String, List(Of clsGXTransactionDetails))

' This EXISTS is tied to the outer [TransactionDetails] row from GetSelectString. It keeps a
' detail when its account's T1163 code is flagged for the supplementary report, its transaction
' type is P or R, and the transaction does not reverse another.
strSQL = "EXISTS ( "
strSQL = strSQL & "    SELECT NULL FROM  "
strSQL = strSQL & "        [Transactions], "
strSQL = strSQL & "        [Accounts], "
strSQL = strSQL & "        [T1163Codes] "
strSQL = strSQL & "    WHERE "
strSQL = strSQL & "        [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND "
strSQL = strSQL & "        [Accounts].[AccountID] = [TransactionDetails].[AccountID] AND "
strSQL = strSQL & "        [Accounts].[T1163CodeID] = [T1163Codes].[T1163CodeID] AND  "
strSQL = strSQL & "        [T1163Codes].[ShowOnAgriStabilitySupplementary] = " & utlData.DbString(True) & " AND "
strSQL = strSQL & "        [Transactions].[TransactionType] IN (" & utlData.DbString("P") & ", " & utlData.DbString("R") & ") AND  "
strSQL = strSQL & "        [Transactions].[TransactionIDBeingReversed] IS NULL) "

' Details are grouped by TransactionID. Transactions with no qualifying detail get no entry, and
' no ORDER BY is given, so the order within each list is whatever the reader returns.
For Each objDetail As clsGXTransactionDetails In GetList(strSQL, "")
    If Not col.ContainsKey(objDetail.TransactionID) Then
        col.Add(objDetail.TransactionID, New List(Of clsGXTransactionDetails))
    End If
    col(objDetail.TransactionID).Add(objDetail)
Next

Return col

End Function


'---------------------------------------------------------------------------------------
' Function    : GetTransDetailsOpenIncExp
' Description : Returns a collection of Income expense details.
'---------------------------------------------------------------------------------------
'
Public Shared Function GetTransDetailsOpenIncExp(ByVal sType As String) As List(Of clsGXTransactionDetails)
Dim strwhere As String = String.Empty

' Only details on opening-balance transactions are returned, filtered to the given detail type.
strwhere = "TransactionDetailType = " & utlData.DbString(sType) & " AND TransactionID in (select TransactionID from Transactions Where IsOpeningBalance = 1) "
Return GetList(strwhere, "AcctNo")
End Function

End Class
End Namespace
