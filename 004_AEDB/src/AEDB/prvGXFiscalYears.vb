Namespace AEDB
''' <summary>
''' Reads and writes the FiscalYears table. Each row has a FiscalYearBegin and a FiscalYearEnd.
''' FiscalYearID is the key used by update, lookup and delete. RowID is used only by GetByRowID.
''' </summary>
Friend Class prvGXFiscalYears
	''' <summary>
	''' Performs an INSERT INTO command for the given FiscalYears
	''' </summary>
	''' <returns>The number of rows inserted.</returns>
	''' <remarks>
	''' Appropriate Values for the PK fields must be set in order for the insert operation to succeed.
	''' </remarks>
	Public Shared Function Insert(ByRef obj As clsGXFiscalYears) As Integer
		Dim intRows As Integer
		Dim strInsert As String
		
		' Keys are filled in on the caller's object before the SQL is built, so after the call obj
		' holds the RowID and FiscalYearID that were written. Non-empty values are kept as given.
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If
		
		If obj.FiscalYearID = String.Empty Then
			obj.FiscalYearID = glbConnections.Connection.GetGuid()
		End If
		
		' DateCreated is set only while it still equals cndtEmptyDate. A value already on obj is
		' written unchanged.
		If obj.DateCreated = cndtEmptyDate Then
			obj.DateCreated = glbConnections.Connection.GetServerDateTime()
		End If
		
		strInsert = "INSERT INTO [FiscalYears] ("
		strInsert &= "[RowID],"
		strInsert &= "[FiscalYearID],"
		strInsert &= "[DateCreated],"
		strInsert &= "[FiscalYearBegin],"
		strInsert &= "[FiscalYearEnd]) VALUES ("
		
		strInsert &= DbString(obj.RowID) & ","
		strInsert &= DbString(obj.FiscalYearID) & ","
		strInsert &= DbStringDateTime(obj.DateCreated) & ","
		strInsert &= DbString(obj.FiscalYearBegin) & ","
		strInsert &= DbString(obj.FiscalYearEnd) & ");"
		
		intRows = glbConnections.Connection.Execute(strInsert)
		Return intRows
	End Function
	''' <summary>
	''' Performs an UPDATE SQL command for the given FiscalYears.
	''' </summary>
	''' <returns>The number of rows updated.</returns>
	Public Shared Function Update(ByRef obj As clsGXFiscalYears) As Integer
		Dim intRows As Integer
		Dim strUpdate As String
		
		' Only the date columns are written, so RowID and FiscalYearID never change here. The row
		' is found by FiscalYearID alone, and the call returns 0 when no row has that ID.
		strUpdate = "UPDATE [FiscalYears] SET "
		strUpdate &= "[DateCreated] = " & DbStringDateTime(obj.DateCreated) & ","
		strUpdate &= "[FiscalYearBegin] = " & DbString(obj.FiscalYearBegin) & ","
		strUpdate &= "[FiscalYearEnd] = " & DbString(obj.FiscalYearEnd)
		strUpdate &= GetPkWhereClause(obj)
		
		intRows = glbConnections.Connection.Execute(strUpdate)
		Return intRows
	End Function
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
		Dim strSelect As String
		strSelect = GetSelectString(strWhere, strOrderBy)
		' "SELECT " is seven characters, so Substring(7) removes it and the column list follows
		' the TOP clause. With intRows = 1 the result starts "SELECT TOP(1) [RowID], ...". The
		' two-argument overload must keep starting with exactly "SELECT ".
		strSelect = "SELECT TOP(" & DbString(intRows) & ") " & strSelect.Substring(7)
		Return strSelect
	End Function
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
		Dim strSelect As String
		
		strSelect = "SELECT "
		strSelect &= "[RowID], [FiscalYearID], [DateCreated], [FiscalYearBegin], [FiscalYearEnd] "
		strSelect &= "FROM [FiscalYears]"
		
		If Len(strWhere) > 0 Then
			strSelect &= " WHERE " & strWhere
		End If
		
		If Len(strOrderBy) > 0 Then
			strSelect &= " ORDER BY " & strOrderBy
		End If
		
		Return strSelect
	End Function
	Public Shared Function Exists(ByVal strFiscalYearID As String) As Boolean
		Dim strWhere As String = String.Empty
		
		strWhere = "[FiscalYearID] = " & DbString(strFiscalYearID)
		
		' True when at least one row has this FiscalYearID.
		Return Count(strWhere) > 0
	End Function
	''' <summary>
	''' Returns a count of FiscalYearss specified by the given WHERE clause.
	''' </summary>
	''' <remarks>
	''' Can be used to check for the existence of a set of FiscalYearss given an arbitrary
	''' WHERE clause.
	''' </remarks>
	Public Shared Function Count(strWhere As String) As Integer
		Return glbConnections.Connection.Count("[FiscalYears]", strWhere)
	End Function
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXFiscalYears) As String
		Dim strWhere As String
		' The leading space lets this clause be appended directly after the last SET assignment.
		strWhere = " WHERE "
		strWhere &= "[FiscalYearID] = " & utlData.DbString(obj.FiscalYearID)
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
	''' Maps a clsDbReader to a clsGXFiscalYears object.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXFiscalYears
		Dim obj As New clsGXFiscalYears
		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.FiscalYearID, 1)
		rdr.MapValue(obj.DateCreated, 2)
		rdr.MapValue(obj.FiscalYearBegin, 3)
		rdr.MapValue(obj.FiscalYearEnd, 4)
		Return obj
	End Function
	''' <summary>
	''' Inserts a new record with all properties set in obj and returns obj.
	''' </summary>
	''' <returns>A loaded FiscalYears object, or null if it is not valid or was not inserted.</returns>
	Public Shared Function QuickInsert(ByRef obj As clsGXFiscalYears) As clsGXFiscalYears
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
	''' <returns>A Hashtable of loaded FiscalYearss indexed by the FiscalYears.GetListKey() function.</returns>
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
		Dim hashFiscalYearss As New Hashtable
		Dim rdr As clsDbReader
		Dim obj As clsGXFiscalYears
		
		rdr = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read
				obj = MapToObject(rdr)
				' Hashtable.Add throws when two rows give the same GetListKey() value, so the filter
				' must not return duplicate keys.
				hashFiscalYearss.Add(obj.GetListKey(), obj)
			Loop
		Finally
			rdr.Close()
		End Try
		Return hashFiscalYearss
	End Function
	''' <summary>
	''' Returns an ArrayList of FiscalYearss mapped to a List of FiscalYearss objects.
	''' </summary>
	''' <returns>A list of loaded FiscalYearss objects.</returns>
	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
		Dim lstFiscalYearss As New ArrayList
		Dim rdr As clsDbReader
		Dim obj As clsGXFiscalYears
		
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
			lstFiscalYearss.Add(obj)
		Loop
		rdr.Close()
		Return lstFiscalYearss
	End Function
	''' <summary>
	''' Returns an generic List of FiscalYearss.
	''' </summary>
	''' <returns>A list of loaded FiscalYearss objects.</returns>
	Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXFiscalYears)
		Dim lstFiscalYearss As New List(Of clsGXFiscalYears)
		Dim rdr As clsDbReader
		
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			lstFiscalYearss.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		Return lstFiscalYearss
	End Function
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXFiscalYears)
		Dim lstFiscalYearss As New List(Of clsGXFiscalYears)
		Dim rdr As clsDbReader
		
		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read
			lstFiscalYearss.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		Return lstFiscalYearss
	End Function
	Public Shared Function GetListAll() As List(Of clsGXFiscalYears)
		Return GetList("", "")
	End Function
	''' <summary>
	''' Returns a Dictionary(Of clsGXFiscalYears) collection. 
	''' </summary>
	''' <returns>A Dictionary of loaded FiscalYearss indexed by the FiscalYears.GetListKey() function.</returns>
	Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXFiscalYears)
		Dim dictFiscalYearss As New Dictionary(Of String, clsGXFiscalYears)
		Dim rdr As clsDbReader
		Dim obj As clsGXFiscalYears
		
		rdr = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read
				obj = MapToObject(rdr)
				' Dictionary.Add throws on a duplicate GetListKey() value, as the Hashtable version
				' does.
				dictFiscalYearss.Add(obj.GetListKey(), obj)
			Loop
		Finally
			rdr.Close()
		End Try
		Return dictFiscalYearss
	End Function
	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXFiscalYears)
		Return GetDictionary("", "")
	End Function
	''' <summary>
	''' Returns a count of FiscalYearss in the database.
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
	''' <returns>A loaded FiscalYears object or null if the primary key does not exist.</returns>
	''' <remarks>
	''' An exception is thrown for any SQL error.
	''' </remarks>
	Public Shared Function GetByKey(strFiscalYearID As String) As clsGXFiscalYears
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty
		Dim obj As clsGXFiscalYears = Nothing
		
		' An empty ID returns Nothing without running a query.
		If strFiscalYearID = String.Empty Then Return Nothing
		
		strWhere = "[FiscalYearID] = " & DbString(strFiscalYearID)
		rdr = GetDataReader(strWhere, "")
		' If more than one row matched, the loop would keep the last one read.
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function
	Public Shared Function GetByRowID(strRowID As String) As clsGXFiscalYears
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty
		Dim obj As clsGXFiscalYears = Nothing
		
		
		strWhere = "[RowID] = " & DbString(strRowID)
		rdr = GetDataReader(strWhere, "")
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function
	Private Shared Function DeleteByKey(strFiscalYearID As String) As Integer
		Dim intRows As Integer
		Dim strSql As String = "DELETE FROM [FiscalYears] WHERE "
		strSql &= "[FiscalYearID] = " & DbString(strFiscalYearID)
		intRows = glbConnections.Connection.Execute(strSql)
		Return intRows
	End Function
	Public Shared Function Delete(ByRef obj As clsGXFiscalYears) As Integer
		Dim intRows As Integer
		intRows = DeleteByKey(obj.FiscalYearID)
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
		' Rows are read into a list first and then deleted one at a time by FiscalYearID, so the
		' reader is closed before any DELETE runs. The result is the sum of the per-row counts,
		' and an empty filter deletes every row.
		For Each obj As clsGXFiscalYears In GetList(strWhere, "")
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
	Public Shared Function GetListAllSort() As List(Of clsGXFiscalYears)
		Return GetList("", "[FiscalYearEnd] DESC")
	End Function
	''' <summary>
	''' Both bounds are inclusive, so a date equal to FiscalYearBegin or FiscalYearEnd belongs to
	''' that year. If fiscal years overlap, several rows match, and with no ORDER BY the one
	''' returned first is not fixed. Returns Nothing when no fiscal year covers the date.
	''' </summary>
	Public Shared Function GetFiscalYearByAsAtDate(ByVal dtmAsAt As DateTime) As clsGXFiscalYears
		Dim strWhere As String
		strWhere = "[FiscalYearBegin] <= " & utlData.DbString(dtmAsAt) & " AND "
		strWhere &= "[FiscalYearEnd] >= " & utlData.DbString(dtmAsAt)
		
		Dim lst As List(Of clsGXFiscalYears)
		lst = GetList(strWhere, "")
		If lst.Count > 0 Then
			Return lst(0)
		Else
			Return Nothing
		End If
	End Function
	''' <summary>
	''' UNION drops duplicates, so each calendar year appears once, even when it is both the begin
	''' year of one fiscal year and the end year of another. A fiscal year that starts in one
	''' calendar year and ends in the next contributes both years. Two consecutive fiscal years like
	''' that give three calendar years, not four. ORDER BY sorts the whole union in ascending order,
	''' and an empty table gives an empty list.
	''' </summary>
	Public Shared Function GetDistinctCalendarYears() As List(Of Int32)
		Dim strSql As String
		strSql = "SELECT DATEPART(year, [FiscalYearBegin]) AS [Year] FROM [FiscalYears]"
		strSql &= " UNION"
		strSql &= " SELECT DATEPART(year, [FiscalYearEnd]) AS [Year] FROM [FiscalYears]"
		strSql &= " ORDER BY [Year]"
		
		Return glbConnections.Connection.GetList(Of Int32)(strSql, 0)
	End Function
	''' <summary>
	''' Correlated subquery: FY is the fiscal year with the given ID, and the unaliased
	''' [FiscalYears] is the outer row. Only years that begin strictly before FY qualify, so the
	''' given year itself is excluded. An ID that matches no row makes EXISTS false for every row
	''' and returns an empty list.
	''' </summary>
	Public Shared Function GetListBeforeFiscalYear(ByVal strFiscalYearID As String) As List(Of clsGXFiscalYears)
		Dim strWhere As String
		strWhere = "EXISTS (SELECT NULL FROM [FiscalYears] FY"
		strWhere &= " WHERE FY.[FiscalYearID] = " & DbStringFK(strFiscalYearID)
		strWhere &= " AND [FiscalYears].[FiscalYearBegin] < FY.[FiscalYearBegin])"
		
		' Latest-ending year first, so the closest preceding year is at index 0.
		Return GetList(strWhere, "[FiscalYearEnd] DESC")
	End Function
	Public Shared Function GetFirstFiscalYear() As clsGXFiscalYears
		Dim lst As List(Of clsGXFiscalYears)
		' TOP(1) ordered by ascending FiscalYearBegin returns the fiscal year that starts
		' earliest.
		lst = GetTopList(String.Empty, "FiscalYearBegin ASC", 1)
		
		If lst.Count = 0 Then Return Nothing
		Dim obj As clsGXFiscalYears = lst(0)
		Return obj
	End Function
End Class
End Namespace
