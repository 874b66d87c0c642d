''' <summary>
''' Reads and writes rows of the CCAScheduleYears table by building SQL text from object fields
''' formatted through utlData and running it on glbConnections.Connection. Every read goes through
''' GetSelectString, then GetDataReader, then MapToObject, and that last step reads columns by
''' position, so the select list order and the mapping indexes must change together. Update, Delete
''' and key lookups find a row by the pair CCAScheduleID and FiscalYearID, while RowID is a separate
''' identifier. Insert, Update and Delete each add a synchronization log entry carrying the row's
''' RowID.
''' </summary>
Friend Class prvGXCCAScheduleYears

#Region "Create Method"

	''' <summary>
	''' A blank RowID is replaced with a new GUID from the connection before the SQL is built, so
	''' the inserted row and the log entry get the same value and the caller's object keeps it. The
	''' log entry is written after Execute returns, so if Execute throws, nothing is logged.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXCCAScheduleYears) As Integer
		' initialize
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid

		' prepare the insert string
		Dim strSql As String = "INSERT INTO [CCAScheduleYears] ("
		strSql &= "[RowID],"
		strSql &= "[CCAScheduleID],"
		strSql &= "[FiscalYearID],"
		strSql &= "[BeginningBalance],"
		strSql &= "[UserDepreciationRate],"
		strSql &= "[MaximumCCADepreciationRate]) VALUES ("
		' Values must stay in the same order as the column list above. The two foreign key columns
		' are formatted with DbStringFK, and the other values with DbString.
		strSql &= utlData.DbString(obj.RowID) & ","
		strSql &= utlData.DbStringFK(obj.CCAScheduleID) & ","
		strSql &= utlData.DbStringFK(obj.FiscalYearID) & ","
		strSql &= utlData.DbString(obj.BeginningBalance) & ","
		strSql &= utlData.DbString(obj.UserDepreciationRate) & ","
		strSql &= utlData.DbString(obj.MaximumCCADepreciationRate) & ");"

		' execute
		Insert = glbConnections.Connection.Execute(strSql)
		mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.CCAScheduleYears, obj.RowID)
	End Function

#End Region

#Region "Update Method"

	''' <summary>
	''' Only the three value columns are rewritten, and RowID and the key pair are left alone.
	''' Because the row is found by the object's current CCAScheduleID and FiscalYearID, changing
	''' either on the object makes this target a different row rather than move the original one.
	''' The return value is whatever Execute reports.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXCCAScheduleYears) As Integer
		' prepare the update string
		Dim strSql As String = "UPDATE [CCAScheduleYears] SET "
		strSql &= "[BeginningBalance] = " & utlData.DbString(obj.BeginningBalance) & ","
		strSql &= "[UserDepreciationRate] = " & utlData.DbString(obj.UserDepreciationRate) & ","
		strSql &= "[MaximumCCADepreciationRate] = " & utlData.DbString(obj.MaximumCCADepreciationRate)
		strSql &= GetPkWhereClause(obj)

		' execute
		Update = glbConnections.Connection.Execute(strSql)
		mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.CCAScheduleYears, obj.RowID)
	End Function

#End Region

#Region "GetSelectString Method"

	''' <summary>
	''' Builds the normal statement and then swaps its leading "SELECT " (exactly 7 characters) for
	''' a TOP clause. For example, intRows = 10 gives "SELECT TOP(10) [RowID], ...". This depends on
	''' the two-argument overload always starting with "SELECT ".
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
		' prepare the select string
		Dim strSql As String = GetSelectString(strWhere, strOrderBy)
		strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)
		GetSelectString = strSql
	End Function

	''' <summary>
	''' The column order here fixes the ordinals 0 to 5 used by MapToObject. The filter and sort
	''' text are appended as given, and an empty string leaves out that clause entirely, so ("", "")
	''' selects every row in no set order.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
		Dim strSql As String = String.Empty
		strSql = "SELECT "
		strSql &= "[RowID], [CCAScheduleID], [FiscalYearID], [BeginningBalance], [UserDepreciationRate], [MaximumCCADepreciationRate] "
		strSql &= "FROM [CCAScheduleYears]"
		If Len(strWhere) > 0 Then strSql &= " WHERE " & strWhere
		If Len(strOrderBy) > 0 Then strSql &= " ORDER BY " & strOrderBy
		GetSelectString = strSql
	End Function

#End Region

#Region "Exists Method"

	''' <summary>
	''' Returns True when one or more rows match the key pair, using the same filter text as
	''' GetByKey.
	''' </summary>
	Public Shared Function Exists(strCCAScheduleID As String, strFiscalYearID As String) As Boolean
		Dim strWhere As String = String.Empty
		strWhere = "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID) & " AND "
		strWhere &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
		Exists = (Count(strWhere) > 0)
	End Function

	Public Shared Function ExistsByRowID(strRowID As String) As Boolean
		' Returns True only when the count is exactly 1, so both zero matches and duplicate RowIDs
		' give False.
		ExistsByRowID = glbConnections.Connection.Count("[CCAScheduleYears]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
	End Function

#End Region

#Region "Count Method"

	''' <summary>
	''' The filter text goes to the connection unchanged. CountAll calls this with an empty filter.
	''' </summary>
	Public Shared Function Count(strWhere As String) As Integer
		Count = glbConnections.Connection.Count("[CCAScheduleYears]", strWhere)
	End Function

#End Region

#Region "GetPkWhereClause Method"

	''' <summary>
	''' The leading space is needed because this text is appended straight after the last SET
	''' expression in Update.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXCCAScheduleYears) As String
		Dim strSql As String = String.Empty
		strSql = " WHERE "
		strSql &= "[CCAScheduleID] = " & utlData.DbString(obj.CCAScheduleID) & " AND "
		strSql &= "[FiscalYearID] = " & utlData.DbString(obj.FiscalYearID)
		GetPkWhereClause = strSql
	End Function

#End Region

#Region "GetDataReader Method"

	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
		GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function

	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
		GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function

#End Region

#Region "GetDataSet Method"

	Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
		GetDataSet = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function

#End Region

#Region "MapToObject Method"

	''' <summary>
	''' Reads the reader's current row, so the caller must already have called Read and got True.
	''' Indexes 0 to 5 follow the select list in GetSelectString.
	''' </summary>
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCCAScheduleYears
		Dim obj As New clsGXCCAScheduleYears
		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.CCAScheduleID, 1)
		rdr.MapValue(obj.FiscalYearID, 2)
		rdr.MapValue(obj.BeginningBalance, 3)
		rdr.MapValue(obj.UserDepreciationRate, 4)
		rdr.MapValue(obj.MaximumCCADepreciationRate, 5)
		MapToObject = obj
	End Function

#End Region

#Region "HashTable Method"

	''' <summary>
	''' Keys come from GetListKey. Hashtable.Add throws when two rows produce the same key, and in
	''' that case the loop stops before rdr.Close.
	''' </summary>
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
		Dim hshTable As New Hashtable
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Dim obj As clsGXCCAScheduleYears
		Do While rdr.Read
			obj = MapToObject(rdr)
			hshTable.Add(obj.GetListKey(), obj)
		Loop
		rdr.Close()
		GetHashTable = hshTable
	End Function

#End Region

#Region "GetArrayList Method"

	''' <summary>
	''' Keeps rows in reader order, so strOrderBy controls the list order. Duplicates are allowed
	''' here.
	''' </summary>
	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
		Dim aryList As New ArrayList
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Dim obj As clsGXCCAScheduleYears
		Do While rdr.Read
			obj = MapToObject(rdr)
			aryList.Add(obj)
		Loop
		rdr.Close()
		GetArrayList = aryList
	End Function

#End Region

#Region "GetList Method"

	Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXCCAScheduleYears)
		Dim lsResult As New List(Of clsGXCCAScheduleYears)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			lsResult.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		GetList = lsResult
	End Function

	''' <summary>
	''' Same as GetList, but the query is capped at intRows rows through the TOP form of the select.
	''' </summary>
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXCCAScheduleYears)
		Dim lsResult As New List(Of clsGXCCAScheduleYears)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read
			lsResult.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		GetTopList = lsResult
	End Function

	Public Shared Function GetListAll() As List(Of clsGXCCAScheduleYears)
		GetListAll = GetList("", "")
	End Function

#End Region

#Region "GetDictionary Method"

	''' <summary>
	''' Same as GetHashTable but typed. Dictionary.Add also throws on a repeated GetListKey value.
	''' </summary>
	Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXCCAScheduleYears)
		Dim results As New Dictionary(Of String, clsGXCCAScheduleYears)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Dim obj As clsGXCCAScheduleYears
		Do While rdr.Read
			obj = MapToObject(rdr)
			results.Add(obj.GetListKey(), obj)
		Loop
		rdr.Close()
		GetDictionary = results
	End Function

	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXCCAScheduleYears)
		GetDictionaryAll = GetDictionary("", "")
	End Function

#End Region

#Region "GetByKey Method"

	Public Shared Function CountAll() As Integer
		CountAll = Count("")
	End Function

	''' <summary>
	''' Returns Nothing without querying when either part of the key is empty. It also returns
	''' Nothing when no row matches. If several rows match, the loop keeps the last one read.
	''' </summary>
	Public Shared Function GetByKey(strCCAScheduleID As String, strFiscalYearID As String) As clsGXCCAScheduleYears
		Dim rdr As clsDbReader
		Dim obj As clsGXCCAScheduleYears = Nothing
		Dim strWhere As String = String.Empty

		If strCCAScheduleID = String.Empty Then Return Nothing
		If strFiscalYearID = String.Empty Then Return Nothing

		strWhere = "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID) & " AND "
		strWhere &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
		rdr = GetDataReader(strWhere, "")
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		GetByKey = obj
	End Function

	''' <summary>
	''' Unlike GetByKey, an empty RowID is still queried. If there are several matches, the last row
	''' read is returned.
	''' </summary>
	Public Shared Function GetByRowID(strRowID As String) As clsGXCCAScheduleYears
		GetByRowID = Nothing
		Dim strWhere As String = String.Empty
		Dim rdr As clsDbReader
		strWhere = "[RowID] = " & utlData.DbString(strRowID)
		rdr = GetDataReader(strWhere, "")
		Dim obj As clsGXCCAScheduleYears = Nothing
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		GetByRowID = obj
	End Function

#End Region

#Region "Delete Method"

	''' <summary>
	''' Deletes by the key pair and writes no log entry, which is why only Delete calls it.
	''' </summary>
	Private Shared Function DeleteByKey(strCCAScheduleID As String, strFiscalYearID As String) As Integer
		Dim strSql As String = "DELETE FROM [CCAScheduleYears] WHERE "
		strSql &= "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID) & " AND "
		strSql &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
		DeleteByKey = glbConnections.Connection.Execute(strSql)
	End Function

	''' <summary>
	''' The row is deleted by its key pair, but the log entry uses obj.RowID, so the object must
	''' carry the RowID of the row being removed.
	''' </summary>
	Public Shared Function Delete(ByRef obj As clsGXCCAScheduleYears) As Integer
		Delete = DeleteByKey(obj.CCAScheduleID, obj.FiscalYearID)
		mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.CCAScheduleYears, obj.RowID)
	End Function

#End Region

#Region "DeleteWhere Method"

	''' <summary>
	''' Loads the matching rows first and then deletes each one through Delete, so each row gets its
	''' own log entry. The result is the sum of each Execute result, and it starts at 0 when nothing
	''' matches.
	''' </summary>
	Public Shared Function DeleteWhere(strWhere As String) As Integer
		Dim obj As clsGXCCAScheduleYears
		For Each obj In GetList(strWhere, "")
			DeleteWhere += Delete(obj)
		Next
	End Function

	''' <summary>
	''' An empty filter selects every row in GetSelectString, so this removes the whole table one
	''' row at a time, logging each row.
	''' </summary>
	Public Shared Function DeleteAll() As Integer
		DeleteAll = DeleteWhere("")
	End Function

#End Region

#Region "CCAScheduleID Foreign Key Method"

	''' <summary>
	''' These foreign-key helpers format the ID with DbStringFK and pass the filter to the shared
	''' Count, GetList, GetDictionary and DeleteWhere paths.
	''' </summary>
	Public Shared Function CountByCCAScheduleID(strCCAScheduleID As String) As Integer
		CountByCCAScheduleID = glbConnections.Connection.Count("[CCAScheduleYears]", "[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID))
	End Function

	Public Shared Function GetListByCCAScheduleID(strCCAScheduleID As String) As List(Of clsGXCCAScheduleYears)
		GetListByCCAScheduleID = GetList("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID), "")
	End Function

	Public Shared Function GetDictionaryByCCAScheduleID(strCCAScheduleID As String) As Dictionary(Of String, clsGXCCAScheduleYears)
		GetDictionaryByCCAScheduleID = GetDictionary("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID), "")
	End Function

	''' <summary>
	''' Goes through DeleteWhere, so each child row is logged one at a time rather than removed by a
	''' single statement.
	''' </summary>
	Public Shared Function DeleteByCCAScheduleID(strCCAScheduleID As String) As Integer
		DeleteByCCAScheduleID = DeleteWhere("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID))
	End Function

#End Region

#Region "FiscalYearID Foreign Key Method"

	Public Shared Function CountByFiscalYearID(strFiscalYearID As String) As Integer
		CountByFiscalYearID = glbConnections.Connection.Count("[CCAScheduleYears]", "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
	End Function

	Public Shared Function GetListByFiscalYearID(strFiscalYearID As String) As List(Of clsGXCCAScheduleYears)
		GetListByFiscalYearID = GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
	End Function

	Public Shared Function GetDictionaryByFiscalYearID(strFiscalYearID As String) As Dictionary(Of String, clsGXCCAScheduleYears)
		GetDictionaryByFiscalYearID = GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
	End Function

	Public Shared Function DeleteByFiscalYearID(strFiscalYearID As String) As Integer
		DeleteByFiscalYearID = DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
	End Function

#End Region

#Region "GetByCCAScheduleAndFiscalYear"

	''' <summary>
	''' Does the same lookup as GetByKey but skips the empty-argument checks, so empty IDs are still
	''' sent to the database. If several rows match, the last one read is returned.
	''' </summary>
	Public Shared Function GetByCCAScheduleAndFiscalYear(strCCAScheduleId As String, strFiscalYearId As String) As clsGXCCAScheduleYears
		GetByCCAScheduleAndFiscalYear = Nothing
		Dim strWhere As String = String.Empty
		Dim rdr As clsDbReader
		strWhere = "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleId) & " AND [FiscalYearId] = " & utlData.DbString(strFiscalYearId)
		rdr = GetDataReader(strWhere, "")
		Dim obj As clsGXCCAScheduleYears = Nothing
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		GetByCCAScheduleAndFiscalYear = obj
	End Function

#End Region

End Class
