''' <summary>
''' Reads and writes rows of the [FiscalYears] table by building SQL text, sending it through
''' glbConnections.Connection and mapping rows to and from clsGXFiscalYears. FiscalYearID alone is
''' the key used by Update, GetByKey, Exists and the deletes, while RowID is a second GUID used only
''' by the ByRowID lookups. All object reads flow from GetSelectString through GetDataReader to
''' MapToObject, so the selected column order and the mapped ordinals must match. On top of the
''' generic access, it finds the fiscal year that covers a given date and lists the calendar years
''' the stored fiscal years touch.
''' </summary>
Friend Class prvGXFiscalYears

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - CREATE
	' ---------------------------------------------------------------

	Public Shared Function Insert(ByRef obj As clsGXFiscalYears) As Integer
		' Empty IDs get new GUIDs and an unset DateCreated, marked by glbConstants.cndtEmptyDate,
		' gets the server's current time; all of these are written back onto obj, so the caller
		' sees them after the insert.
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
		If obj.FiscalYearID = String.Empty Then obj.FiscalYearID = glbConnections.Connection.GetGuid
		If obj.DateCreated = glbConstants.cndtEmptyDate Then obj.DateCreated = glbConnections.Connection.GetServerDateTime

		Dim strSql As String
		strSql = "INSERT INTO [FiscalYears] ("
		strSql &= "[RowID],"
		strSql &= "[FiscalYearID],"
		strSql &= "[DateCreated],"
		strSql &= "[FiscalYearBegin],"
		strSql &= "[FiscalYearEnd]) VALUES ("
		strSql &= utlData.DbString(obj.RowID) & ","
		strSql &= utlData.DbString(obj.FiscalYearID) & ","
		' DateCreated is formatted with DbStringDateTime, while FiscalYearBegin and FiscalYearEnd
		' use DbString, in both Insert and Update.
		strSql &= utlData.DbStringDateTime(obj.DateCreated) & ","
		strSql &= utlData.DbString(obj.FiscalYearBegin) & ","
		strSql &= utlData.DbString(obj.FiscalYearEnd) & ");"
		Return glbConnections.Connection.Execute(strSql)
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - UPDATE
	' ---------------------------------------------------------------

	Public Shared Function Update(ByRef obj As clsGXFiscalYears) As Integer
		Dim strSql As String
		strSql = "UPDATE [FiscalYears] SET "
		' Every non-key column is rewritten from obj, including DateCreated, so whatever
		' DateCreated the object holds replaces the stored value.
		strSql &= "[DateCreated] = " & utlData.DbStringDateTime(obj.DateCreated) & ","
		strSql &= "[FiscalYearBegin] = " & utlData.DbString(obj.FiscalYearBegin) & ","
		strSql &= "[FiscalYearEnd] = " & utlData.DbString(obj.FiscalYearEnd)
		strSql &= GetPkWhereClause(obj)
		Return glbConnections.Connection.Execute(strSql)
	End Function

	' ---------------------------------------------------------------
	' PRIVATE FUNCTIONS - DATAREADER CREATION
	' ---------------------------------------------------------------

	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
		Dim strSql As String

		strSql = GetSelectString(strWhere, strOrderBy)
		' Cuts the seven-character "SELECT " prefix and reinserts the rest after "SELECT TOP("
		' plus the formatted row count plus ") ", so the two-argument overload must keep starting
		' with exactly that prefix.
		strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

		Return strSql
	End Function

	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
		Dim strSql As String

		strSql = "SELECT "
		' MapToObject reads these five columns by ordinals 0 to 4, in this order.
		strSql &= "[RowID], [FiscalYearID], [DateCreated], [FiscalYearBegin], [FiscalYearEnd] "
		strSql &= "FROM [FiscalYears]"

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

	Public Shared Function Exists(ByVal strFiscalYearID As String) As Boolean
		Dim strMessage As String = String.Empty
		' True for one or more rows with this FiscalYearID.
		Return Count("[FiscalYearID] = " & utlData.DbString(strFiscalYearID)) > 0
	End Function

	Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
		' Requires exactly one matching row, so zero rows or duplicates give False.
		Return (glbConnections.Connection.Count("[FiscalYears]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
	End Function

	Public Shared Function Count(ByVal strWhere As String) As Integer
		Return glbConnections.Connection.Count("[FiscalYears]", strWhere)
	End Function

	Private Shared Function GetPkWhereClause(ByRef obj As clsGXFiscalYears) As String
		Dim strWhere As String

		' The leading space lets this be appended straight after the SET list in Update;
		' FiscalYearID alone selects the row.
		strWhere = " WHERE " _
		 & "[FiscalYearID] = " & utlData.DbString(obj.FiscalYearID)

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

	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXFiscalYears
		Dim obj As New clsGXFiscalYears
		With obj
			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.FiscalYearID, 1)
			rdr.MapValue(.DateCreated, 2)
			rdr.MapValue(.FiscalYearBegin, 3)
			rdr.MapValue(.FiscalYearEnd, 4)
		End With
		Return obj
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - COLLECTIONS AND LISTS
	' ---------------------------------------------------------------

	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
		Dim rdr As clsDbReader
		GetHashTable = New Hashtable
		rdr = GetDataReader(strWhere, strOrderBy)
		' The Finally closes the reader even when MapToObject or Hashtable.Add throws, for example
		' on a repeated GetListKey.
		Try
			While rdr.Read
				Dim obj As clsGXFiscalYears
				obj = MapToObject(rdr)
				GetHashTable.Add(obj.GetListKey, obj)
			End While
		Finally
			rdr.Close()
		End Try
	End Function

	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
		Dim rdr As clsDbReader
		GetArrayList = New ArrayList
		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			Dim obj As clsGXFiscalYears
			obj = MapToObject(rdr)
			GetArrayList.Add(obj)
		End While
		rdr.Close()
	End Function

	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXFiscalYears)
		Dim rdr As clsDbReader
		GetList = New List(Of clsGXFiscalYears)
		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			GetList.Add(MapToObject(rdr))
		End While
		rdr.Close()
	End Function

	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXFiscalYears)
		Dim rdr As clsDbReader
		GetTopList = New List(Of clsGXFiscalYears)
		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		While rdr.Read
			GetTopList.Add(MapToObject(rdr))
		End While
		rdr.Close()
	End Function

	Public Shared Function GetListAll() As List(Of clsGXFiscalYears)
		' Empty strings add neither WHERE nor ORDER BY, so every fiscal year comes back in
		' database order.
		Return GetList("", "")
	End Function

	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXFiscalYears)
		Dim rdr As clsDbReader
		GetDictionary = New Dictionary(Of String, clsGXFiscalYears)
		rdr = GetDataReader(strWhere, strOrderBy)
		Try
			While rdr.Read
				Dim obj As clsGXFiscalYears
				obj = MapToObject(rdr)
				' A repeated GetListKey makes Add throw, and the Finally still closes the reader
				' before the exception leaves.
				GetDictionary.Add(obj.GetListKey, obj)
			End While
		Finally
			rdr.Close()
		End Try
	End Function

	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXFiscalYears)
		Return GetDictionary("", "")
	End Function

	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - GET BY PRIMARY KEY
	' ---------------------------------------------------------------

	Public Shared Function GetByKey(ByVal strFiscalYearID As String) As clsGXFiscalYears
		GetByKey = Nothing
		Dim strMessage As String = String.Empty
		' An empty ID returns Nothing without a query; otherwise the last matching row read is
		' returned, or Nothing when none match.
		If strFiscalYearID = String.Empty Then
			Return Nothing
		End If
		Dim rdr As clsDbReader
		rdr = GetDataReader("[FiscalYearID] = " & utlData.DbString(strFiscalYearID), "")
		While rdr.Read
			GetByKey = MapToObject(rdr)
		End While
		rdr.Close()
	End Function

	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXFiscalYears
		GetByRowID = Nothing
		Dim strMessage As String = String.Empty
		Dim rdr As clsDbReader
		rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
		' The last matching row wins, and no match leaves the result as Nothing.
		While rdr.Read
			GetByRowID = MapToObject(rdr)
		End While
		rdr.Close()
	End Function

	' ---------------------------------------------------------------
	' PUBLIC FUNCTIONS - DELETE
	' ---------------------------------------------------------------

	Private Shared Function DeleteByKey(ByVal strFiscalYearID As String) As Integer
		Dim strSql As String
		strSql = "DELETE FROM [FiscalYears] WHERE "

		strSql &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
		Return glbConnections.Connection.Execute(strSql)
	End Function

	Public Shared Function Delete(ByRef obj As clsGXFiscalYears) As Integer
		Return DeleteByKey(obj.FiscalYearID)
	End Function

	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
		Dim int As Integer
		' Each matching row is loaded and then deleted by FiscalYearID in its own statement, with
		' the Execute results summed. An empty strWhere deletes the whole table this way, as
		' DeleteAll does.
		For Each obj As clsGXFiscalYears In GetList(strWhere, "")
			int = int + Delete(obj)
		Next
		Return int
	End Function

	Public Shared Function DeleteAll() As Integer
		Return DeleteWhere("")
	End Function

	Public Shared Function GetListAllSortAscending() As List(Of clsGXFiscalYears)
		' Earliest first by FiscalYearEnd; GetListAllSort below gives the reverse, latest year
		' first.
		Return GetList("", "[FiscalYearEnd] ASC")
	End Function

	Public Shared Function GetListAllSort() As List(Of clsGXFiscalYears)
		Return GetList("", "[FiscalYearEnd] DESC")
	End Function

	Public Shared Function GetFiscalYearByAsAtDate(ByVal dtmAsAt As Date) As clsGXFiscalYears

		Dim objFiscalYears As List(Of clsGXFiscalYears)
		Dim strWhere As String

		' Both bounds are inclusive, so a date equal to a row's FiscalYearBegin or FiscalYearEnd
		' matches that row.
		strWhere = "[FiscalYearBegin] <= " & utlData.DbString(dtmAsAt) & " AND " _
			& "[FiscalYearEnd] >= " & utlData.DbString(dtmAsAt)

		' No ORDER BY is given, so if stored years overlap and several match, the database decides
		' which one comes first.
		objFiscalYears = GetList(strWhere, "")

		' Returns Nothing when no fiscal year covers the date.
		If objFiscalYears.Count > 0 Then
			Return objFiscalYears.Item(0)
		End If

		Return Nothing

	End Function

	Public Shared Function GetDistinctCalendarYears() As List(Of Integer)

		Dim strSql As String

		' Years are taken from both the begin and end columns because a fiscal year can span two
		' calendar years.
		strSql = "SELECT DATEPART(year, [FiscalYearBegin]) AS [Year] FROM [FiscalYears]"
		' UNION, unlike UNION ALL, removes duplicates, so a calendar year shared by back-to-back
		' fiscal years is listed once: two consecutive fiscal years that each span two calendar
		' years yield three years, not four. The ORDER BY applies to the combined result.
		strSql &= " UNION"
		strSql &= " SELECT DATEPART(year, [FiscalYearEnd]) AS [Year] FROM [FiscalYears]"
		strSql &= " ORDER BY [Year]"

		' Returns the distinct years in ascending order as integers.
		Return glbConnections.Connection.GetList(Of Integer)(strSql, 0)

	End Function

	' ---------------------------------------------------------------

End Class
