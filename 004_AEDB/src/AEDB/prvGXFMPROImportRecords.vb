' Builds SQL text for the FMPROImportRecords table, runs it through the shared
' glbConnections.Connection, and turns result rows into clsGXFMPROImportRecords objects. Every
' read goes through GetSelectString, which fixes the column order that MapToObject reads by index.
' The list, dictionary and hashtable methods all map rows that way. Update, GetByKey, Exists and
' delete use the three columns FMPRODatabaseID, FMPRORecordType and FMPRORowID to find a row,
' while RowID has its own lookup. Filtered deletes first load the matching rows and then delete
' each one by that key.
Imports System.Data
Imports System.Collections.Generic
Imports System.Collections

Namespace AEDB

Friend Class prvGXFMPROImportRecords


	''' <summary>
	''' Empty RowID, FMPRODatabaseID and FMPRORowID get fresh values from GetGuid before the SQL is
	''' built, and those values stay set on the object passed in. FMPRORecordType gets no default.
	''' The result is whatever Execute returns, and QuickInsert treats a value above zero as
	''' success.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXFMPROImportRecords) As Integer

		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
		If obj.FMPRODatabaseID = String.Empty Then obj.FMPRODatabaseID = glbConnections.Connection.GetGuid
		If obj.FMPRORowID = String.Empty Then obj.FMPRORowID = glbConnections.Connection.GetGuid

		Dim strSQL As String

		strSQL = "INSERT INTO [FMPROImportRecords] ("
		strSQL &= "[RowID],"
		strSQL &= "[FMPRODatabaseID],"
		strSQL &= "[FMPRORecordType],"
		strSQL &= "[FMPRORowID],"
		strSQL &= "[TransactionID]) VALUES ("
		strSQL &= DbString(obj.RowID) & ","
		strSQL &= DbString(obj.FMPRODatabaseID) & ","
		strSQL &= DbString(obj.FMPRORecordType) & ","
		strSQL &= DbString(obj.FMPRORowID) & ","
		strSQL &= DbStringFK(obj.TransactionID) & ");"

		Return glbConnections.Connection.Execute(strSQL)

	End Function

	''' <summary>
	''' TransactionID is the only column written. The key columns go into the WHERE clause, so
	''' changing any of them on obj makes this statement target a different row, or none.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXFMPROImportRecords) As Integer

		Dim strSQL As String

		strSQL = "UPDATE [FMPROImportRecords] SET "
		strSQL &= "[TransactionID] = " & DbStringFK(obj.TransactionID)

		strSQL &= GetPkWhereClause(obj)

		Return glbConnections.Connection.Execute(strSQL)

	End Function


	''' <summary>
	''' Builds the plain select and swaps its leading "SELECT " for a TOP clause. Substring(7) drops
	''' exactly those seven characters, so this depends on the other overload starting with that
	''' text.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
		Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
		strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)
		Return strSQL
	End Function

	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

		Dim strSQL As String
		strSQL = "SELECT "
		' This column order must match the indexes 0 to 4 used in MapToObject.
		strSQL &= "[RowID], [FMPRODatabaseID], [FMPRORecordType], [FMPRORowID], [TransactionID] "
		strSQL &= "FROM [FMPROImportRecords]"

		' strWhere and strOrderBy go into the SQL as they are. An empty string leaves out the
		' clause, so "" for both selects every row in the database's own order.
		If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
		If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy

		Return strSQL

	End Function

	''' <summary>
	''' True when at least one row has this key triplet. It asks for a count and loads no row.
	''' </summary>
	Public Shared Function Exists(ByVal strFMPRODatabaseID As String, ByVal strFMPRORecordType As String, ByVal strFMPRORowID As String) As Boolean

		Dim strWhere As String = String.Empty
		strWhere = "[FMPRODatabaseID] = " & DbString(strFMPRODatabaseID) & " AND "
		strWhere &= "[FMPRORecordType] = " & DbString(strFMPRORecordType) & " AND "
		strWhere &= "[FMPRORowID] = " & DbString(strFMPRORowID)
		Return (Count(strWhere) > 0)

	End Function

	Public Shared Function Count(ByVal strWhere As String) As Integer

		Return glbConnections.Connection.Count("[FMPROImportRecords]", strWhere)

	End Function

	''' <summary>
	''' Starts with a space and WHERE so Update can append it straight after its SET clause.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXFMPROImportRecords) As String

		Dim strWhere As String = " WHERE "

		strWhere &= "[FMPRODatabaseID] = " & DbString(obj.FMPRODatabaseID) & " AND "
		strWhere &= "[FMPRORecordType] = " & DbString(obj.FMPRORecordType) & " AND "
		strWhere &= "[FMPRORowID] = " & DbString(obj.FMPRORowID)

		Return strWhere

	End Function

	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function


	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function


	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function

	''' <summary>
	''' Reads by position, which works only while GetSelectString lists the columns in this order.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXFMPROImportRecords

		Dim obj As New clsGXFMPROImportRecords

		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.FMPRODatabaseID, 1)
		rdr.MapValue(obj.FMPRORecordType, 2)
		rdr.MapValue(obj.FMPRORowID, 3)
		rdr.MapValue(obj.TransactionID, 4)


		Return obj

	End Function

	''' <summary>
	''' Returns Nothing both when IsValidForInsertUpdateGen fails and when Insert reports no rows,
	''' so the caller cannot tell the two cases apart. On success it returns the same object, with
	''' any generated IDs now filled in.
	''' </summary>
	Public Shared Function QuickInsert(ByRef obj As clsGXFMPROImportRecords) As clsGXFMPROImportRecords

		If Not obj.IsValidForInsertUpdateGen Then Return Nothing

		If Insert(obj) > 0 Then
			Return obj
		Else
			Return Nothing
		End If

	End Function

	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

		Dim tbl As New Hashtable
		Dim obj As clsGXFMPROImportRecords

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

		Try
			Do While rdr.Read()
				obj = MapToObject(rdr)
				' Hashtable.Add throws if two rows give the same GetListKey, and the Finally below
				' still closes the reader in that case.
				tbl.Add(obj.GetListKey, obj)
			Loop
		Finally
			rdr.Close()
		End Try

		Return tbl

	End Function

	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

		Dim list As New ArrayList
		Dim obj As clsGXFMPROImportRecords

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

		Do While rdr.Read()
			obj = MapToObject(rdr)
			list.Add(obj)
		Loop
		rdr.Close()

		Return list

	End Function


	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXFMPROImportRecords)

		Dim list As New List(Of clsGXFMPROImportRecords)

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			list.Add(MapToObject(rdr))
		Loop
		rdr.Close()

		Return list

	End Function


	''' <summary>
	''' Without strOrderBy, which intRows rows come back is left to the database.
	''' </summary>
	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXFMPROImportRecords)

		Dim list As New List(Of clsGXFMPROImportRecords)

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read()
			list.Add(MapToObject(rdr))
		Loop
		rdr.Close()

		Return list

	End Function

	Public Shared Function GetListAll() As List(Of clsGXFMPROImportRecords)

		Return GetList("", "")

	End Function


	''' <summary>
	''' Dictionary.Add throws ArgumentException on a duplicate GetListKey. The Finally block closes
	''' the reader whether or not that happens.
	''' </summary>
	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXFMPROImportRecords)

		Dim list As New Dictionary(Of String, clsGXFMPROImportRecords)
		Dim obj As clsGXFMPROImportRecords

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read()
				obj = MapToObject(rdr)
				list.Add(obj.GetListKey, obj)
			Loop
		Finally
			rdr.Close()
		End Try

		Return list

	End Function


	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXFMPROImportRecords)

		Return GetDictionary("", "")

	End Function

	Public Shared Function CountAll() As Integer

		Return Count("")

	End Function

	''' <summary>
	''' Returns Nothing without querying when the database ID or row ID is empty, but an empty
	''' record type is still queried. If several rows match, the loop keeps the last one read, and
	''' if none match the result stays Nothing.
	''' </summary>
	Public Shared Function GetByKey(ByVal strFMPRODatabaseID As String, ByVal strFMPRORecordType As String, ByVal strFMPRORowID As String) As clsGXFMPROImportRecords

		Dim obj As clsGXFMPROImportRecords = Nothing

		Dim strWhere As String = String.Empty

		If strFMPRODatabaseID = String.Empty Then Return Nothing
		If strFMPRORowID = String.Empty Then Return Nothing

		strWhere = "[FMPRODatabaseID] = " & DbString(strFMPRODatabaseID) & " AND "
		strWhere &= "[FMPRORecordType] = " & DbString(strFMPRORecordType) & " AND "
		strWhere &= "[FMPRORowID] = " & DbString(strFMPRORowID)

		Dim rdr As clsDbReader = GetDataReader(strWhere, "")
		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj

	End Function


	''' <summary>
	''' Has no empty check. As in GetByKey, the last matching row read wins, and no match gives
	''' Nothing.
	''' </summary>
	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXFMPROImportRecords

		Dim obj As clsGXFMPROImportRecords = Nothing

		Dim strWhere As String = String.Empty
		strWhere = "[RowID] = " & DbString(strRowID)

		Dim rdr As clsDbReader = GetDataReader(strWhere, "")
		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj

	End Function


	''' <summary>
	''' Private, so callers delete through Delete, DeleteWhere or the TransactionID variants.
	''' </summary>
	Private Shared Function DeleteByKey(ByVal strFMPRODatabaseID As String, ByVal strFMPRORecordType As String, ByVal strFMPRORowID As String) As Integer

		Dim strSQL As String

		strSQL = "DELETE FROM [FMPROImportRecords] WHERE "
		strSQL &= "[FMPRODatabaseID] = " & DbString(strFMPRODatabaseID) & " AND "
		strSQL &= "[FMPRORecordType] = " & DbString(strFMPRORecordType) & " AND "
		strSQL &= "[FMPRORowID] = " & DbString(strFMPRORowID)

		Return glbConnections.Connection.Execute(strSQL)

	End Function


	Public Shared Function Delete(ByRef obj As clsGXFMPROImportRecords) As Integer
		Return DeleteByKey(obj.FMPRODatabaseID, obj.FMPRORecordType, obj.FMPRORowID)
	End Function

	''' <summary>
	''' Loads the matching rows first and then deletes each by its key triplet, adding up the counts
	''' Execute returns. For example, three matched rows that each return 1 give 3. An empty
	''' strWhere removes the whole table one row at a time.
	''' </summary>
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
		Dim obj As clsGXFMPROImportRecords
		Dim intResult As Integer
		For Each obj In GetList(strWhere, "")
			intResult += Delete(obj)
		Next
		Return intResult
	End Function

	Public Shared Function DeleteAll() As Integer
		Return DeleteWhere("")
	End Function


	''' <summary>
	''' Counts directly in the database through the same filter that GetListByTransactionID and
	''' DeleteByTransactionID build.
	''' </summary>
	Public Shared Function CountByTransactionID(ByVal strTransactionID As String) As Integer

		Return glbConnections.Connection.Count("[FMPROImportRecords]", "[TransactionID] = " & DbStringFK(strTransactionID))

	End Function

	Public Shared Function GetListByTransactionID(ByVal strTransactionID As String) As List(Of clsGXFMPROImportRecords)

		Return GetList("[TransactionID] = " & DbStringFK(strTransactionID), "")

	End Function


	Public Shared Function GetDictionaryByTransactionID(ByVal strTransactionID As String) As Dictionary(Of String, clsGXFMPROImportRecords)

		Return GetDictionary("[TransactionID] = " & DbStringFK(strTransactionID), "")

	End Function


	''' <summary>
	''' Goes through DeleteWhere, so rows are loaded and then removed one by one by key rather than
	''' in a single DELETE on TransactionID.
	''' </summary>
	Public Shared Function DeleteByTransactionID(ByVal strTransactionID As String) As Integer

		Return DeleteWhere("[TransactionID] = " & DbStringFK(strTransactionID))

	End Function

End Class
End Namespace
