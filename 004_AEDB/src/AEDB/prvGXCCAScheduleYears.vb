' Reads and writes rows of [CCAScheduleYears], each pairing a schedule with a fiscal year, as
' clsGXCCAScheduleYears objects through glbConnections.Connection. A row is identified by the pair
' CCAScheduleID and FiscalYearID: Exists, GetByKey, Update and DeleteByKey all filter on both.
' Every read goes through the two-argument GetSelectString, whose column order MapToObject reads
' by ordinal. Each collection method drains a clsDbReader through MapToObject and then closes it.
' Insert generates only RowID, so both key columns must already be set on the object.
Namespace AEDB
Friend Class prvGXCCAScheduleYears

	''' <summary>
	''' Only RowID is generated when empty. CCAScheduleID and FiscalYearID are written as given
	''' through DbStringFK, and they are the pair Update and Delete later match on.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXCCAScheduleYears) As Integer
		Dim intRowsAffected As Integer
		Dim strSql As String

		'generate a new Guid if the RowID is empty
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If


		strSql = "INSERT INTO [CCAScheduleYears] ("
		strSql &= "[RowID],"
		strSql &= "[CCAScheduleID],"
		strSql &= "[FiscalYearID],"
		strSql &= "[BeginningBalance],"
		strSql &= "[UserDepreciationRate],"
		strSql &= "[MaximumCCADepreciationRate]) VALUES ("
		strSql &= utlData.DbString(obj.RowID) & ","
		strSql &= utlData.DbStringFK(obj.CCAScheduleID) & ","
		strSql &= utlData.DbStringFK(obj.FiscalYearID) & ","
		' The three value columns are rendered by DbString here and in Update alike.
		strSql &= utlData.DbString(obj.BeginningBalance) & ","
		strSql &= utlData.DbString(obj.UserDepreciationRate) & ","
		strSql &= utlData.DbString(obj.MaximumCCADepreciationRate) & ");"

		intRowsAffected = AEDB.glbConnections.Connection.Execute(strSql)
		Return intRowsAffected
	End Function

	''' <summary>
	''' Updates the three value columns of the row that matches the object's CCAScheduleID and
	''' FiscalYearID. Neither key nor RowID is changed, so a year row cannot be re-keyed here, and a
	''' result of 0 means no row has that pair.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXCCAScheduleYears) As Integer
		Dim intRowsAffected As Integer
		Dim strSql As String


		strSql = "UPDATE [CCAScheduleYears] SET "
		strSql &= "[BeginningBalance] = " & utlData.DbString(obj.BeginningBalance) & ","
		strSql &= "[UserDepreciationRate] = " & utlData.DbString(obj.UserDepreciationRate) & ","
		strSql &= "[MaximumCCADepreciationRate] = " & utlData.DbString(obj.MaximumCCADepreciationRate)
		strSql &= GetPkWhereClause(obj)
		intRowsAffected = AEDB.glbConnections.Connection.Execute(strSql)
		Return intRowsAffected

	End Function

	''' <summary>
	''' Swaps the leading "SELECT " (7 characters) of the full query for a TOP clause. For intRows =
	''' 5, the query becomes "SELECT TOP(" plus DbString(5) plus ") [RowID], ...".
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
		Dim strSql As String

		'call the 2 parameter version of GetSelectString(). then insert DbString(intRows) after SELECT
		strSql = GetSelectString(strWhere, strOrderBy)
		strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)
		Return strSql
	End Function

	''' <summary>
	''' Empty strWhere or strOrderBy leaves out that clause, so ("", "") reads every row unordered.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
		Dim strSql As String

		strSql = "SELECT "

		' This order fixes ordinals 0 to 5 for MapToObject; change both places together.
		strSql &= "[RowID], [CCAScheduleID], [FiscalYearID], [BeginningBalance], [UserDepreciationRate], [MaximumCCADepreciationRate] "
		strSql &= "FROM [CCAScheduleYears]"
		If Len(strWhere) > 0 Then
			strSql &= " WHERE " & strWhere
		End If

		If Len(strOrderBy) > 0 Then
			strSql &= " ORDER BY " & strOrderBy
		End If

		Return strSql
	End Function

	''' <summary>
	''' A row counts only when both parts of the key match, joined with AND.
	''' </summary>
	Public Shared Function Exists(strCCAScheduleID As String, strFiscalYearID As String) As Boolean
		Dim strWhere As String = String.Empty

		strWhere = "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID) & " AND "
		strWhere &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
		Return Count(strWhere) > 0
	End Function

	Public Shared Function Count(strWhere As String) As Integer
		Return AEDB.glbConnections.Connection.Count("[CCAScheduleYears]", strWhere)

	End Function

	''' <summary>
	''' The leading space lets Update append this text straight after its last SET value.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXCCAScheduleYears) As String
		Dim strWhere As String = " WHERE "

		strWhere &= "[CCAScheduleID] = " & utlData.DbString(obj.CCAScheduleID) & " AND "
		strWhere &= "[FiscalYearID] = " & utlData.DbString(obj.FiscalYearID)
		Return strWhere
	End Function

	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader

		Return AEDB.glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function

	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader

		Return AEDB.glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function

	Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet

		Return AEDB.glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function

	''' <summary>
	''' Copies the current reader row by position 0 to 5 into a new object, without advancing the
	''' reader.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCCAScheduleYears
		Dim obj As New clsGXCCAScheduleYears

		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.CCAScheduleID, 1)
		rdr.MapValue(obj.FiscalYearID, 2)
		rdr.MapValue(obj.BeginningBalance, 3)
		rdr.MapValue(obj.UserDepreciationRate, 4)
		rdr.MapValue(obj.MaximumCCADepreciationRate, 5)
		Return obj
	End Function

	''' <summary>
	''' Returns Nothing when validation fails or no row was inserted. Otherwise it returns the same
	''' obj, with RowID filled if it was empty.
	''' </summary>
	Public Shared Function QuickInsert(ByRef obj As clsGXCCAScheduleYears) As clsGXCCAScheduleYears
		If Not obj.IsValidForInsertUpdateGen() Then
			Return Nothing
		End If

		If prvGXCCAScheduleYears.Insert(obj) > 0 Then
			Return obj
		End If

		Return Nothing

	End Function

	''' <summary>
	''' Hashtable.Add throws if two rows share a GetListKey value.
	''' </summary>
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
		Dim obj As clsGXCCAScheduleYears
		Dim htb As New Hashtable
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read()
			obj = MapToObject(rdr)
			htb.Add(obj.GetListKey(), obj)
		End While
		rdr.Close()
		Return htb
	End Function

	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
		Dim obj As clsGXCCAScheduleYears
		Dim arl As New ArrayList
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read()
			obj = MapToObject(rdr)
			arl.Add(obj)
		End While
		rdr.Close()
		Return arl
	End Function

	Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXCCAScheduleYears)
		Dim lst As New List(Of clsGXCCAScheduleYears)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read()
			lst.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return lst
	End Function

	''' <summary>
	''' GetList capped at intRows through the TOP query; strOrderBy decides which rows are kept.
	''' </summary>
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXCCAScheduleYears)
		Dim lst As New List(Of clsGXCCAScheduleYears)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		While rdr.Read()
			lst.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return lst
	End Function

	''' <summary>
	''' No ORDER BY here, unlike the schedule table's GetListAll, so row order is whatever the
	''' database returns.
	''' </summary>
	Public Shared Function GetListAll() As List(Of clsGXCCAScheduleYears)
		Return GetList("", "")
	End Function

	''' <summary>
	''' Dictionary.Add throws on a duplicate GetListKey value.
	''' </summary>
	Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXCCAScheduleYears)
		Dim obj As clsGXCCAScheduleYears
		Dim dict As New Dictionary(Of String, clsGXCCAScheduleYears)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read()
			obj = MapToObject(rdr)
			dict.Add(obj.GetListKey(), obj)
		End While
		rdr.Close()
		Return dict
	End Function

	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXCCAScheduleYears)
		Return GetDictionary("", "")
	End Function

	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function


	''' <summary>
	''' Returns Nothing without querying if either key part is empty. Otherwise it returns the last
	''' matching row read, or Nothing when none match.
	''' </summary>
	Public Shared Function GetByKey(strCCAScheduleID As String, strFiscalYearID As String) As clsGXCCAScheduleYears
		'returns a single object for the primary key, returns Nothing if no record is found
		Dim objRow As clsGXCCAScheduleYears = Nothing
		Dim rdr As clsDbReader = Nothing
		Dim strWhere As String = String.Empty

		If strCCAScheduleID = String.Empty Then
			Return Nothing
		End If
		If strFiscalYearID = String.Empty Then
			Return Nothing
		End If

		strWhere = "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID) & " AND "
		strWhere &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)

		rdr = GetDataReader(strWhere, "")
		While rdr.Read()
			objRow = MapToObject(rdr)
		End While
		rdr.Close()
		Return objRow
	End Function

	''' <summary>
	''' No empty-string guard here; a missing row yields Nothing.
	''' </summary>
	Public Shared Function GetByRowID(strRowID As String) As clsGXCCAScheduleYears
		Dim objRow As clsGXCCAScheduleYears = Nothing
		Dim rdr As clsDbReader = Nothing
		Dim strWhere As String = String.Empty

		strWhere = "[RowID] = " & utlData.DbString(strRowID)

		rdr = GetDataReader(strWhere, "")
		While rdr.Read()
			objRow = MapToObject(rdr)
		End While
		rdr.Close()
		Return objRow
	End Function

	''' <summary>
	''' Both key parts must match, so exactly one schedule-year pairing is targeted.
	''' </summary>
	Private Shared Function DeleteByKey(strCCAScheduleID As String, strFiscalYearID As String) As Integer
		Dim intRowsAffected As Integer
		Dim strSql As String


		strSql = "DELETE FROM [CCAScheduleYears] WHERE "
		strSql &= "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID) & " AND "
		strSql &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
		intRowsAffected = AEDB.glbConnections.Connection.Execute(strSql)
		Return intRowsAffected
	End Function

	Public Shared Function Delete(ByRef obj As clsGXCCAScheduleYears) As Integer

		Return DeleteByKey(obj.CCAScheduleID, obj.FiscalYearID)
	End Function

	''' <summary>
	''' Loads the matching rows, deletes each by its key pair, and sums the counts. An empty filter
	''' therefore deletes every row, which is how DeleteAll works.
	''' </summary>
	Public Shared Function DeleteWhere(strWhere As String) As Integer
		Dim intRowsAffected As Integer
		Dim obj As clsGXCCAScheduleYears

		For Each obj In GetList(strWhere, "")
			intRowsAffected += Delete(obj)
		Next
		Return intRowsAffected
	End Function

	Public Shared Function DeleteAll() As Integer
		Return prvGXCCAScheduleYears.DeleteWhere("")
	End Function



	'*************************************************************************
	'   Foreign Key LoadBy methods
	'*************************************************************************
	Public Shared Function CountByCCAScheduleID(strCCAScheduleID As String) As Integer

		' Foreign-key filters render the argument with DbStringFK, as Insert does for this column.
		Return AEDB.glbConnections.Connection.Count("[CCAScheduleYears]", "[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID))
	End Function

	''' <summary>
	''' All year rows for one schedule, unordered. DeleteByCCAScheduleID removes them one by one
	''' through DeleteWhere.
	''' </summary>
	Public Shared Function GetListByCCAScheduleID(strCCAScheduleID As String) As List(Of clsGXCCAScheduleYears)

		Return prvGXCCAScheduleYears.GetList("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID), "")
	End Function

	Public Shared Function GetDictionaryByCCAScheduleID(strCCAScheduleID As String) As Dictionary(Of String, clsGXCCAScheduleYears)

		Return prvGXCCAScheduleYears.GetDictionary("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID), "")
	End Function

	Public Shared Function DeleteByCCAScheduleID(strCCAScheduleID As String) As Integer

		Return prvGXCCAScheduleYears.DeleteWhere("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID))
	End Function

	Public Shared Function CountByFiscalYearID(strFiscalYearID As String) As Integer

		Return AEDB.glbConnections.Connection.Count("[CCAScheduleYears]", "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
	End Function

	''' <summary>
	''' Every schedule's row for one fiscal year, unordered.
	''' </summary>
	Public Shared Function GetListByFiscalYearID(strFiscalYearID As String) As List(Of clsGXCCAScheduleYears)

		Return prvGXCCAScheduleYears.GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
	End Function

	Public Shared Function GetDictionaryByFiscalYearID(strFiscalYearID As String) As Dictionary(Of String, clsGXCCAScheduleYears)

		Return prvGXCCAScheduleYears.GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
	End Function

	Public Shared Function DeleteByFiscalYearID(strFiscalYearID As String) As Integer

		Return prvGXCCAScheduleYears.DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
	End Function


	'*************************************************************************
	'   Constraint GetBy methods
	'*************************************************************************
	Public Shared Function GetByCCAScheduleAndFiscalYear(strCCAScheduleId As String, strFiscalYearId As String) As clsGXCCAScheduleYears
		Dim objRow As clsGXCCAScheduleYears = Nothing
		Dim rdr As clsDbReader = Nothing
		Dim strWhere As String = String.Empty

		' Same filter as GetByKey but without its empty-argument checks, so empty IDs still reach
		' the database. The last matching row read is returned, or Nothing when none match.
		strWhere = "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleId) & _
		" AND [FiscalYearId] = " & utlData.DbString(strFiscalYearId)

		rdr = GetDataReader(strWhere, "")
		While rdr.Read()
			objRow = MapToObject(rdr)
		End While
		rdr.Close()
		Return objRow
	End Function

End Class
End Namespace
