Namespace AEDB
''' <summary>
''' Each row maps one combination of FMPRO database, FMPRO crop and AnalystRecordType to an
''' AccountID. Those three columns together form the key used by update, lookup and delete. RowID is
''' used only by GetByRowID.
''' </summary>
Friend Class prvGXFMPROImportAccountSettings
	''' <summary>
	''' Performs an INSERT INTO command for the given FMPROImportAccountSettings
	''' </summary>
	''' <returns>The number of rows inserted.</returns>
	''' <remarks>
	''' Appropriate Values for the PK fields must be set in order for the insert operation to succeed.
	''' </remarks>
	Public Shared Function Insert(ByRef obj As clsGXFMPROImportAccountSettings) As Integer
		Dim intRows As Integer
		Dim strInsert As String
		
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If
		
		' An empty database ID or crop ID is replaced with a new GUID, which is written back to
		' obj so the caller sees the key that was stored. AnalystRecordType gets no default and is
		' inserted as given, even when empty.
		If obj.FMPRODatabaseID = String.Empty Then
			obj.FMPRODatabaseID = glbConnections.Connection.GetGuid()
		End If
		
		If obj.FMPROCropID = String.Empty Then
			obj.FMPROCropID = glbConnections.Connection.GetGuid()
		End If
		
		strInsert = "INSERT INTO [FMPROImportAccountSettings] ("
		strInsert &= "[RowID],"
		strInsert &= "[FMPRODatabaseID],"
		strInsert &= "[FMPROCropID],"
		strInsert &= "[AnalystRecordType],"
		strInsert &= "[AccountID]) VALUES ("
		
		strInsert &= DbString(obj.RowID) & ","
		strInsert &= DbString(obj.FMPRODatabaseID) & ","
		strInsert &= DbString(obj.FMPROCropID) & ","
		strInsert &= DbString(obj.AnalystRecordType) & ","
		' AccountID goes through DbStringFK, unlike the key columns. This matches how every
		' AccountID filter in this class is built.
		strInsert &= DbStringFK(obj.AccountID) & ");"
		
		intRows = glbConnections.Connection.Execute(strInsert)
		Return intRows
	End Function
	''' <summary>
	''' Performs an UPDATE SQL command for the given FMPROImportAccountSettings.
	''' </summary>
	''' <returns>The number of rows updated.</returns>
	Public Shared Function Update(ByRef obj As clsGXFMPROImportAccountSettings) As Integer
		Dim intRows As Integer
		Dim strUpdate As String
		
		' Only AccountID changes. The three key columns select the row and cannot be changed here,
		' so moving a mapping to another key means deleting it and inserting it again. Returns 0
		' when no row has that key.
		strUpdate = "UPDATE [FMPROImportAccountSettings] SET "
		strUpdate &= "[AccountID] = " & DbStringFK(obj.AccountID)
		strUpdate &= GetPkWhereClause(obj)
		
		intRows = glbConnections.Connection.Execute(strUpdate)
		Return intRows
	End Function
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
		Dim strSelect As String
		strSelect = GetSelectString(strWhere, strOrderBy)
		' "SELECT " is seven characters. Substring(7) removes it so TOP(n) comes before the column
		' list, for example "SELECT TOP(5) [RowID], ...".
		strSelect = "SELECT TOP(" & DbString(intRows) & ") " & strSelect.Substring(7)
		Return strSelect
	End Function
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
		Dim strSelect As String
		
		strSelect = "SELECT "
		strSelect &= "[RowID], [FMPRODatabaseID], [FMPROCropID], [AnalystRecordType], [AccountID] "
		strSelect &= "FROM [FMPROImportAccountSettings]"
		
		If Len(strWhere) > 0 Then
			strSelect &= " WHERE " & strWhere
		End If
		
		If Len(strOrderBy) > 0 Then
			strSelect &= " ORDER BY " & strOrderBy
		End If
		
		Return strSelect
	End Function
	Public Shared Function Exists(ByVal strFMPRODatabaseID As String, ByVal strFMPROCropID As String, ByVal strAnalystRecordType As String) As Boolean
		Dim strWhere As String = String.Empty
		
		strWhere = "[FMPRODatabaseID] = " & DbString(strFMPRODatabaseID) & " AND "
		strWhere &= "[FMPROCropID] = " & DbString(strFMPROCropID) & " AND "
		strWhere &= "[AnalystRecordType] = " & DbString(strAnalystRecordType)
		
		' True when a mapping exists for this exact database, crop and record type.
		Return Count(strWhere) > 0
	End Function
	''' <summary>
	''' Returns a count of FMPROImportAccountSettingss specified by the given WHERE clause.
	''' </summary>
	''' <remarks>
	''' Can be used to check for the existence of a set of FMPROImportAccountSettingss given an arbitrary
	''' WHERE clause.
	''' </remarks>
	Public Shared Function Count(strWhere As String) As Integer
		Return glbConnections.Connection.Count("[FMPROImportAccountSettings]", strWhere)
	End Function
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXFMPROImportAccountSettings) As String
		Dim strWhere As String
		strWhere = " WHERE "
		' All three key columns must match. A row that differs in any one of them is a different
		' mapping and is left untouched.
		strWhere &= "[FMPRODatabaseID] = " & utlData.DbString(obj.FMPRODatabaseID) & " AND "
		strWhere &= "[FMPROCropID] = " & utlData.DbString(obj.FMPROCropID) & " AND "
		strWhere &= "[AnalystRecordType] = " & utlData.DbString(obj.AnalystRecordType)
		Return strWhere
	End Function
	''' <summary>
	''' Returns a recordset based on given WHERE and ORDER BY clauses.
	''' </summary>
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function
	''' <summary>
	''' Returns a recordset based on given WHERE and ORDER BY clauses.
	''' </summary>
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function
	''' <summary>
	''' Returns a dataset based on given WHERE and ORDER BY clauses.
	''' </summary>
	Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function
	''' <summary>
	''' Maps a clsDbReader to a clsGXFMPROImportAccountSettings object.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXFMPROImportAccountSettings
		Dim obj As New clsGXFMPROImportAccountSettings
		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.FMPRODatabaseID, 1)
		rdr.MapValue(obj.FMPROCropID, 2)
		rdr.MapValue(obj.AnalystRecordType, 3)
		rdr.MapValue(obj.AccountID, 4)
		Return obj
	End Function
	''' <summary>
	''' Inserts a new record with all properties set in obj and returns obj.
	''' </summary>
	''' <returns>A loaded FMPROImportAccountSettings object, or null if it is not valid or was not inserted.</returns>
	Public Shared Function QuickInsert(ByRef obj As clsGXFMPROImportAccountSettings) As clsGXFMPROImportAccountSettings
		' Validation runs before Insert, so an invalid object gets no generated keys and nothing
		' is written.
		If not obj.IsValidForInsertUpdateGen() Then Return Nothing
		If Insert(obj) > 0 Then
			Return obj
		Else
			Return Nothing
		End If
	End Function
	''' <summary>
	''' Returns a Hashtable collection.
	''' </summary>
	''' <returns>A Hashtable of loaded FMPROImportAccountSettingss indexed by the FMPROImportAccountSettings.GetListKey() function.</returns>
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
		Dim hashFMPROImportAccountSettingss As New Hashtable
		Dim rdr As clsDbReader
		Dim obj As clsGXFMPROImportAccountSettings
		
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
			' Hashtable.Add throws when two rows give the same GetListKey() value, so the filter
			' must not return duplicate keys.
			hashFMPROImportAccountSettingss.Add(obj.GetListKey(), obj)
		Loop
		rdr.Close()
		Return hashFMPROImportAccountSettingss
	End Function
	''' <summary>
	''' Returns an ArrayList of FMPROImportAccountSettingss mapped to a List of FMPROImportAccountSettingss objects.
	''' </summary>
	''' <returns>A list of loaded FMPROImportAccountSettingss objects.</returns>
	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
		Dim lstFMPROImportAccountSettingss As New ArrayList
		Dim rdr As clsDbReader
		Dim obj As clsGXFMPROImportAccountSettings
		
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
			lstFMPROImportAccountSettingss.Add(obj)
		Loop
		rdr.Close()
		Return lstFMPROImportAccountSettingss
	End Function
	''' <summary>
	''' Returns an generic List of FMPROImportAccountSettingss.
	''' </summary>
	''' <returns>A list of loaded FMPROImportAccountSettingss objects.</returns>
	Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXFMPROImportAccountSettings)
		Dim lstFMPROImportAccountSettingss As New List(Of clsGXFMPROImportAccountSettings)
		Dim rdr As clsDbReader
		
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			lstFMPROImportAccountSettingss.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		Return lstFMPROImportAccountSettingss
	End Function
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXFMPROImportAccountSettings)
		Dim lstFMPROImportAccountSettingss As New List(Of clsGXFMPROImportAccountSettings)
		Dim rdr As clsDbReader
		
		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read
			lstFMPROImportAccountSettingss.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		Return lstFMPROImportAccountSettingss
	End Function
	Public Shared Function GetListAll() As List(Of clsGXFMPROImportAccountSettings)
		Return GetList("", "")
	End Function
	''' <summary>
	''' Returns a Dictionary(Of clsGXFMPROImportAccountSettings) collection. 
	''' </summary>
	''' <returns>A Dictionary of loaded FMPROImportAccountSettingss indexed by the FMPROImportAccountSettings.GetListKey() function.</returns>
	Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXFMPROImportAccountSettings)
		Dim dictFMPROImportAccountSettingss As New Dictionary(Of String, clsGXFMPROImportAccountSettings)
		Dim rdr As clsDbReader
		Dim obj As clsGXFMPROImportAccountSettings
		
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
			' Dictionary.Add throws on a duplicate GetListKey() value in the same way.
			dictFMPROImportAccountSettingss.Add(obj.GetListKey(), obj)
		Loop
		rdr.Close()
		Return dictFMPROImportAccountSettingss
	End Function
	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXFMPROImportAccountSettings)
		Return GetDictionary("", "")
	End Function
	''' <summary>
	''' Returns a count of FMPROImportAccountSettingss in the database.
	''' </summary>
	''' <remarks>
	''' An exception is thrown for any SQL error.
	''' </remarks>
	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function
	''' <summary>
	''' Loads an object from the database based on the primary key.
	''' </summary>
	''' <returns>A loaded FMPROImportAccountSettings object or null if the primary key does not exist.</returns>
	''' <remarks>
	''' An exception is thrown for any SQL error.
	''' </remarks>
	Public Shared Function GetByKey(strFMPRODatabaseID As String, strFMPROCropID As String, strAnalystRecordType As String) As clsGXFMPROImportAccountSettings
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty
		Dim obj As clsGXFMPROImportAccountSettings = Nothing
		
		' An empty database ID or crop ID returns Nothing without a query. An empty
		' AnalystRecordType is still searched for as given.
		If strFMPRODatabaseID = String.Empty Then Return Nothing
		
		If strFMPROCropID = String.Empty Then Return Nothing
		
		strWhere = "[FMPRODatabaseID] = " & DbString(strFMPRODatabaseID) & " AND "
		strWhere &= "[FMPROCropID] = " & DbString(strFMPROCropID) & " AND "
		strWhere &= "[AnalystRecordType] = " & DbString(strAnalystRecordType)
		rdr = GetDataReader(strWhere, "")
		' Should the key match several rows, the last one read is returned.
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function
	Public Shared Function GetByRowID(strRowID As String) As clsGXFMPROImportAccountSettings
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty
		Dim obj As clsGXFMPROImportAccountSettings = Nothing
		
		
		strWhere = "[RowID] = " & DbString(strRowID)
		rdr = GetDataReader(strWhere, "")
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function
	Private Shared Function DeleteByKey(strFMPRODatabaseID As String, strFMPROCropID As String, strAnalystRecordType As String) As Integer
		Dim intRows As Integer
		Dim strSql As String = "DELETE FROM [FMPROImportAccountSettings] WHERE "
		strSql &= "[FMPRODatabaseID] = " & DbString(strFMPRODatabaseID) & " AND "
		strSql &= "[FMPROCropID] = " & DbString(strFMPROCropID) & " AND "
		strSql &= "[AnalystRecordType] = " & DbString(strAnalystRecordType)
		intRows = glbConnections.Connection.Execute(strSql)
		Return intRows
	End Function
	Public Shared Function Delete(ByRef obj As clsGXFMPROImportAccountSettings) As Integer
		Dim intRows As Integer
		intRows = DeleteByKey(obj.FMPRODatabaseID, obj.FMPROCropID, obj.AnalystRecordType)
		Return intRows
	End Function
	''' <summary>
	''' Deletes the table members specified by the given WHERE clause.
	''' </summary>
	''' <remarks>
	''' An exception is thrown for SQL errors or key constraint violations
	''' </remarks>
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
		Dim intRows As Integer
		' Rows are loaded first and deleted one at a time by their three-part key, so the reader
		' is closed before any DELETE runs. The result is the sum of the per-row counts, and an
		' empty filter deletes every mapping.
		For Each obj As clsGXFMPROImportAccountSettings In GetList(strWhere, "")
			intRows += Delete(obj)
		Next
		Return intRows
	End Function
	''' <summary>
	''' Deletes all table members without returning them.
	''' </summary>
	''' <remarks>
	''' An exception is thrown for SQL errors or key constraint violations
	''' </remarks>
	Public Shared Function DeleteAll() As Integer
		Return DeleteWhere("")
	End Function
	Public Shared Function CountByAccountID(strAccountID As String) As Integer
		' Counts through the connection directly rather than through Count, using the same
		' AccountID filter as the other ByAccountID methods.
		Return glbConnections.Connection.Count("[FMPROImportAccountSettings]", "[AccountID] = " & DbStringFK(strAccountID))
	End Function
	Public Shared Function GetListByAccountID(strAccountID As String) As List(Of clsGXFMPROImportAccountSettings)
		Return GetList("[AccountID] = " & DbStringFK(strAccountID), "")
	End Function
	Public Shared Function GetDictionaryByAccountID(strAccountID As String) As Dictionary(Of String, clsGXFMPROImportAccountSettings)
		Return GetDictionary("[AccountID] = " & DbStringFK(strAccountID), "")
	End Function
	Public Shared Function DeleteByAccountID(strAccountID As String) As Integer
		' Assigning to the function name sets the return value. It is the number of mappings
		' removed for that account, and it is 0 when none point to it.
		DeleteByAccountID = DeleteWhere("[AccountID] = " & DbStringFK(strAccountID))
	End Function
End Class
End Namespace
