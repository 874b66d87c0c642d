''' <summary>
''' Reads and writes rows of the [FMPROImportAccountSettings] table by building SQL text, sending it
''' through glbConnections.Connection and mapping each row to and from
''' clsGXFMPROImportAccountSettings. A row is identified by three columns together: FMPRODatabaseID,
''' FMPROCropID and AnalystRecordType. GetPkWhereClause, Exists, GetByKey and DeleteByKey all filter
''' on that key, while RowID is a separate GUID used only by the ByRowID lookups. Every object read
''' passes through GetSelectString, then GetDataReader, then MapToObject, so the column list there
''' and the ordinals in MapToObject must stay in step. Callers supply raw WHERE and ORDER BY
''' fragments that are appended as given, and an empty fragment adds no clause.
''' </summary>
Friend Class prvGXFMPROImportAccountSettings

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - CREATE
	' ---------------------------------------------------------------

	Public Shared Function Insert(ByRef obj As clsGXFMPROImportAccountSettings) As Integer
		' Blank identifiers are filled with a new GUID from the connection before the SQL is
		' built, and because they are written onto obj the caller sees the generated values
		' afterwards.
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
		If obj.FMPRODatabaseID = String.Empty Then obj.FMPRODatabaseID = glbConnections.Connection.GetGuid
		If obj.FMPROCropID = String.Empty Then obj.FMPROCropID = glbConnections.Connection.GetGuid

		Dim strSql As String
		strSql = "INSERT INTO [FMPROImportAccountSettings] ("
		strSql &= "[RowID],"
		strSql &= "[FMPRODatabaseID],"
		strSql &= "[FMPROCropID],"
		strSql &= "[AnalystRecordType],"
		strSql &= "[AccountID]) VALUES ("
		strSql &= utlData.DbString(obj.RowID) & ","
		strSql &= utlData.DbString(obj.FMPRODatabaseID) & ","
		strSql &= utlData.DbString(obj.FMPROCropID) & ","
		strSql &= utlData.DbString(obj.AnalystRecordType) & ","
		' AccountID alone goes through DbStringFK rather than DbString, here and in every
		' AccountID filter below, so the two formatters are kept apart for this column.
		strSql &= utlData.DbStringFK(obj.AccountID) & ");"
		' Returns whatever Execute reports for the statement.
		Return glbConnections.Connection.Execute(strSql)
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - UPDATE
	' ---------------------------------------------------------------

	Public Shared Function Update(ByRef obj As clsGXFMPROImportAccountSettings) As Integer
		Dim strSql As String
		' Only AccountID is rewritten; the three key columns select the row, so changing any of
		' them on obj before calling this targets a different row rather than renaming this one.
		strSql = "UPDATE [FMPROImportAccountSettings] SET "
		strSql &= "[AccountID] = " & utlData.DbStringFK(obj.AccountID)
		strSql &= GetPkWhereClause(obj)
		Return glbConnections.Connection.Execute(strSql)
	End Function

	' ---------------------------------------------------------------
	' PRIVATE FUNCTIONS - DATAREADER CREATION
	' ---------------------------------------------------------------

	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
		Dim strSql As String

		strSql = GetSelectString(strWhere, strOrderBy)
		' "SELECT " is seven characters, so Substring(7) drops it and the remainder is reattached
		' after the TOP clause: "SELECT [RowID], ... FROM [FMPROImportAccountSettings]" becomes
		' "SELECT TOP(" plus the formatted row count plus ") [RowID], ...". This relies on the
		' two-argument overload always starting with exactly that prefix.
		strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

		Return strSql
	End Function

	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
		Dim strSql As String

		strSql = "SELECT "
		' The order of these five columns is the ordinal order 0 to 4 that MapToObject reads.
		strSql &= "[RowID], [FMPRODatabaseID], [FMPROCropID], [AnalystRecordType], [AccountID] "
		strSql &= "FROM [FMPROImportAccountSettings]"

		' Len of an empty or Nothing string is 0, so either yields no WHERE clause and the query
		' covers the whole table; the same holds for ORDER BY below.
		If Len(strWhere) > 0 Then
			strSql &= " WHERE " & strWhere
		End If

		If Len(strOrderBy) > 0 Then
			strSql &= " ORDER BY " & strOrderBy
		End If

		Return strSql
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - READ
	' ---------------------------------------------------------------

	Public Shared Function Exists(ByVal strFMPRODatabaseID As String, ByVal strFMPROCropID As String, ByVal strAnalystRecordType As String) As Boolean
		Dim strMessage As String = String.Empty
		' True when one or more rows share the composite key, so duplicates still count as
		' existing.
		Return Count("[FMPRODatabaseID] = " & utlData.DbString(strFMPRODatabaseID) & " AND " _
							 & "[FMPROCropID] = " & utlData.DbString(strFMPROCropID) & " AND " _
							 & "[AnalystRecordType] = " & utlData.DbString(strAnalystRecordType)) > 0
	End Function

	Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
		' Unlike Exists, this requires a count of exactly 1, so both no match and more than one
		' match give False.
		Return (glbConnections.Connection.Count("[FMPROImportAccountSettings]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
	End Function

	''' <summary>
	''' strWhere is passed straight through; an empty string counts every row, which is how CountAll
	''' works.
	''' </summary>
	Public Shared Function Count(ByVal strWhere As String) As Integer
		Return glbConnections.Connection.Count("[FMPROImportAccountSettings]", strWhere)
	End Function

	Private Shared Function GetPkWhereClause(ByRef obj As clsGXFMPROImportAccountSettings) As String
		Dim strWhere As String

		' Starts with a space and the WHERE keyword so it can be appended directly after the SET
		' list in Update.
		strWhere = " WHERE " _
		 & "[FMPRODatabaseID] = " & utlData.DbString(obj.FMPRODatabaseID) & " AND " _
		 & "[FMPROCropID] = " & utlData.DbString(obj.FMPROCropID) & " AND " _
		 & "[AnalystRecordType] = " & utlData.DbString(obj.AnalystRecordType)

		Return strWhere
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - DATAREADER CREATION
	' ---------------------------------------------------------------

	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function

	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function

	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - OBJECT MAPPING
	' ---------------------------------------------------------------

	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXFMPROImportAccountSettings
		Dim obj As New clsGXFMPROImportAccountSettings
		With obj
			' Ordinals 0 to 4 follow the column list in GetSelectString; reordering either one
			' without the other puts values into the wrong properties.
			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.FMPRODatabaseID, 1)
			rdr.MapValue(.FMPROCropID, 2)
			rdr.MapValue(.AnalystRecordType, 3)
			rdr.MapValue(.AccountID, 4)
		End With
		Return obj
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - COLLECTIONS AND LISTS
	' ---------------------------------------------------------------

	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
		Dim rdr As clsDbReader
		GetHashTable = New hashtable
		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			Dim obj As clsGXFMPROImportAccountSettings
			obj = MapToObject(rdr)
			' Hashtable.Add throws if two rows produce the same GetListKey, so the result holds
			' each key at most once.
			GetHashTable.Add(obj.GetListKey, obj)
		End While
		rdr.Close()
	End Function

	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
		Dim rdr As clsDbReader
		GetArrayList = New arraylist
		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			Dim obj As clsGXFMPROImportAccountSettings
			obj = MapToObject(rdr)
			GetArrayList.Add(obj)
		End While
		rdr.Close()
	End Function

	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXFMPROImportAccountSettings)
		Dim rdr As clsDbReader
		GetList = New List(Of clsGXFMPROImportAccountSettings)
		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			GetList.Add(MapToObject(rdr))
		End While
		rdr.Close()
	End Function

	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXFMPROImportAccountSettings)
		Dim rdr As clsDbReader
		GetTopList = New List(Of clsGXFMPROImportAccountSettings)
		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		While rdr.Read
			' At most intRows objects come back, in the order given by strOrderBy when one is
			' supplied.
			GetTopList.Add(MapToObject(rdr))
		End While
		rdr.Close()
	End Function

	Public Shared Function GetListAll() As List(Of clsGXFMPROImportAccountSettings)
		' Empty strings add neither WHERE nor ORDER BY, so every row is returned in whatever order
		' the database produces.
		Return GetList("", "")
	End Function

	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXFMPROImportAccountSettings)
		Dim rdr As clsDbReader
		GetDictionary = New Dictionary(Of String, clsGXFMPROImportAccountSettings)
		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			Dim obj As clsGXFMPROImportAccountSettings
			obj = MapToObject(rdr)
			' As in GetHashTable, a repeated GetListKey makes Dictionary.Add throw rather than
			' overwrite.
			GetDictionary.Add(obj.GetListKey, obj)
		End While
		rdr.Close()
	End Function

	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXFMPROImportAccountSettings)
		Return GetDictionary("", "")
	End Function

	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - GET BY PRIMARY KEY
	' ---------------------------------------------------------------

	Public Shared Function GetByKey(ByVal strFMPRODatabaseID As String, ByVal strFMPROCropID As String, ByVal strAnalystRecordType As String) As clsGXFMPROImportAccountSettings
		GetByKey = Nothing
		Dim strMessage As String = String.Empty
		' An empty database ID or crop ID returns Nothing without querying, but an empty
		' AnalystRecordType is still sent as part of the filter.
		If strFMPRODatabaseID = String.Empty Then
			Return Nothing
		ElseIf strFMPROCropID = String.Empty Then
			Return Nothing
		End If
		Dim rdr As clsDbReader
		rdr = GetDataReader("[FMPRODatabaseID] = " & utlData.DbString(strFMPRODatabaseID) & " AND " _
							 & "[FMPROCropID] = " & utlData.DbString(strFMPROCropID) & " AND " _
							 & "[AnalystRecordType] = " & utlData.DbString(strAnalystRecordType), "")
		' If more than one row matches, each read overwrites the result, so the last row returned
		' wins; with no rows the function returns Nothing.
		While rdr.Read
			GetByKey = MapToObject(rdr)
		End While
		rdr.Close()
	End Function

	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXFMPROImportAccountSettings
		GetByRowID = Nothing
		Dim strMessage As String = String.Empty
		Dim rdr As clsDbReader
		rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
		While rdr.Read
			' Follows the same last-row-wins rule as GetByKey, with no empty-string check on
			' strRowID before querying.
			GetByRowID = MapToObject(rdr)
		End While
		rdr.Close()
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - DELETE
	' ---------------------------------------------------------------

	Private Shared Function DeleteByKey(ByVal strFMPRODatabaseID As String, ByVal strFMPROCropID As String, ByVal strAnalystRecordType As String) As Integer
		Dim strSql As String
		strSql = "DELETE FROM [FMPROImportAccountSettings] WHERE "

		strSql &= "[FMPRODatabaseID] = " & utlData.DbString(strFMPRODatabaseID) & " AND "
		strSql &= "[FMPROCropID] = " & utlData.DbString(strFMPROCropID) & " AND "
		strSql &= "[AnalystRecordType] = " & utlData.DbString(strAnalystRecordType)
		' Deletes every row matching the composite key in one statement.
		Return glbConnections.Connection.Execute(strSql)
	End Function

	Public Shared Function Delete(ByRef obj As clsGXFMPROImportAccountSettings) As Integer
		Return DeleteByKey(obj.FMPRODatabaseID, obj.FMPROCropID, obj.AnalystRecordType)
	End Function

	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
		Dim int As Integer
		' Matching rows are loaded first and then removed one DELETE per object by its composite
		' key, with the Execute results summed. An empty strWhere therefore deletes the whole
		' table row by row, which is what DeleteAll relies on.
		For Each obj As clsGXFMPROImportAccountSettings In GetList(strWhere, "")
			int = int + Delete(obj)
		Next
		Return int
	End Function

	Public Shared Function DeleteAll() As Integer
		Return DeleteWhere("")
	End Function

	Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
		Return glbConnections.Connection.Count("[FMPROImportAccountSettings]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
	End Function

	Public Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXFMPROImportAccountSettings)
		Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
	End Function

	Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXFMPROImportAccountSettings)
		Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
	End Function

	Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
		' Goes through DeleteWhere, so each account-linked row is deleted by its own key rather
		' than by a single AccountID statement.
		Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
	End Function

	' ---------------------------------------------------------------

End Class
