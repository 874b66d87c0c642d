''' <summary>
''' Provides shared data-access routines for the AgriStabilityAcresUnharvested table, built as SQL
''' strings and run through glbConnections.Connection. Unlike the planted-acres table, this one has
''' no ID column of its own. Rows are matched on the pair AgriStabilityCommodityID and FiscalYearID
''' in Exists, GetByKey, Update and DeleteByKey, while RowID is only generated on Insert and passed
''' to mgrGXSynchronizationLog. Reads go through GetSelectString, whose four-column order
''' MapToObject relies on, and bulk deletes load rows first and delete each through Delete so every
''' row is logged. GetSumAcres adds a direct aggregate over one fiscal year.
''' </summary>
Friend Class prvGXAgriStabilityAcresUnharvested


	''' <summary>
	''' Only RowID is generated when empty. The two key columns must already be set on obj, since
	''' they are written as given and later identify the row.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXAgriStabilityAcresUnharvested) as Integer

		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

		' The column and value lists must stay in the same order. The key columns are formatted
		' with DbStringFK and Acres with DbString.
		Dim strSQL As String = "INSERT INTO [AgriStabilityAcresUnharvested] ("
		strSQL &= "[RowID],"
		strSQL &= "[AgriStabilityCommodityID],"
		strSQL &= "[FiscalYearID],"
		strSQL &= "[Acres]) VALUES ("
		strSQL &= utlData.DbString(obj.RowID) & ","
		strSQL &= utlData.DbStringFK(obj.AgriStabilityCommodityID) & ","
		strSQL &= utlData.DbStringFK(obj.FiscalYearID) & ","
		strSQL &= utlData.DbString(obj.Acres) & ");"

		' Returns whatever Connection.Execute reports for the statement.
		Insert = glbConnections.Connection.Execute(strSQL)

		' The entry is logged once Execute returns, keyed by RowID, whatever number Execute
		' reported.
		mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.AgriStabilityAcresUnharvested, obj.RowID)

	End Function

	''' <summary>
	''' Only Acres can change, because the commodity and fiscal-year pair forms the WHERE clause, so
	''' moving a row to another pair takes a Delete and an Insert. The log uses obj.RowID, which
	''' this statement does not touch, so obj should carry the stored row's RowID.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXAgriStabilityAcresUnharvested) As Integer

		Dim strSQL As String = "UPDATE [AgriStabilityAcresUnharvested] SET "
		strSQL &= "[Acres] = " & utlData.DbString(obj.Acres)
		strSQL &= GetPkWhereClause(obj)

		Update = glbConnections.Connection.Execute(strSQL)

		mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.AgriStabilityAcresUnharvested, obj.RowID)

	End Function

	''' <summary>
	''' Drops the seven-character "SELECT " prefix produced by the other overload and puts "SELECT
	''' TOP(...) " in its place, so the limit sits right after SELECT. Changing that prefix would
	''' break the cut.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String

		Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
		''https://www.w3schools.com/sql/sql_top.asp
		strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
		GetSelectString = strSQL

	End Function

	''' <summary>
	''' The column order is the ordinal order MapToObject reads, 0 RowID to 3 Acres. An empty
	''' strWhere or strOrderBy omits that clause, which is how the ...All methods reach every row.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String

		Dim strSQL As String = "SELECT "
		strSQL &= "[RowID], [AgriStabilityCommodityID], [FiscalYearID], [Acres] "
		strSQL &= "FROM [AgriStabilityAcresUnharvested]"
		If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
		If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy
		GetSelectString = strSQL

	End Function

	''' <summary>
	''' True when at least one row has this commodity and fiscal-year pair.
	''' </summary>
	Public Shared Function Exists(strAgriStabilityCommodityID As String, strFiscalYearID As String) As Boolean

		Dim strWhere As String = String.Empty
		strWhere = "[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID) & " AND "
		strWhere &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
		Return Count(strWhere) > 0

	End Function

	''' <summary>
	''' Because the count is compared with 1, the result is False for both a missing RowID and a
	''' duplicated one.
	''' </summary>
	Public Shared Function ExistsByRowID(strRowID As String) As Boolean

		Return glbConnections.Connection.Count("[AgriStabilityAcresUnharvested]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1

	End Function

	''' <summary>
	''' strWhere goes to Connection.Count unchanged, and CountAll passes an empty string.
	''' </summary>
	Public Shared Function Count(strWhere As String) As Integer

		Return glbConnections.Connection.Count("[AgriStabilityAcresUnharvested]", strWhere)

	End Function

	''' <summary>
	''' Both parts of the composite key are required. The leading space lets Update append the
	''' clause straight after the SET list.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXAgriStabilityAcresUnharvested) As String

		GetPkWhereClause = " WHERE " &
							"[AgriStabilityCommodityID] = " & utlData.DbString(obj.AgriStabilityCommodityID) & " AND " &
							"[FiscalYearID] = " & utlData.DbString(obj.FiscalYearID)

	End Function

	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader

		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

	End Function

	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
		''https://www.w3schools.com/sql/sql_top.asp
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

	End Function

	Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet

		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

	End Function

	''' <summary>
	''' Ordinals 0 to 3 must match the column list in GetSelectString, since a reader from another
	''' query would fill the wrong fields.
	''' </summary>
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgriStabilityAcresUnharvested

		Dim obj As New clsGXAgriStabilityAcresUnharvested()
		With obj

			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.AgriStabilityCommodityID, 1)
			rdr.MapValue(.FiscalYearID, 2)
			rdr.MapValue(.Acres, 3)

		End With

		MapToObject = obj

	End Function

	''' <summary>
	''' Hashtable.Add throws an ArgumentException when two rows share a GetListKey.
	''' </summary>
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As System.Collections.Hashtable

		Dim ht As New System.Collections.Hashtable()
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			Dim obj As clsGXAgriStabilityAcresUnharvested = MapToObject(rdr)
			ht.Add(obj.GetListKey(), obj)
		Loop
		rdr.Close()
		GetHashTable = ht

	End Function

	''' <summary>
	''' Same rows as GetList, returned in an untyped ArrayList in the order the reader yields them.
	''' </summary>
	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As System.Collections.ArrayList

		Dim ht As New System.Collections.ArrayList()
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			Dim obj As clsGXAgriStabilityAcresUnharvested = MapToObject(rdr)
			ht.Add(obj)
		Loop
		rdr.Close()
		GetArrayList = ht

	End Function

	Public Shared Function GetList(strWhere As String, strOrderBy As String) As System.Collections.Generic.List(Of clsGXAgriStabilityAcresUnharvested)

		Dim lst As New System.Collections.Generic.List(Of clsGXAgriStabilityAcresUnharvested)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			lst.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		GetList = lst

	End Function

	''' <summary>
	''' The TOP limit applies after filtering and ordering, so supply strOrderBy to choose which
	''' rows are kept.
	''' </summary>
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As System.Collections.Generic.List(Of clsGXAgriStabilityAcresUnharvested)

		Dim lst As New System.Collections.Generic.List(Of clsGXAgriStabilityAcresUnharvested)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read()
			lst.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		GetTopList = lst

	End Function

	Public Shared Function GetListAll() As System.Collections.Generic.List(Of clsGXAgriStabilityAcresUnharvested)

		Return prvGXAgriStabilityAcresUnharvested.GetList("", "")

	End Function

	''' <summary>
	''' Dictionary.Add throws on a duplicate GetListKey, just as the Hashtable version does.
	''' </summary>
	Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)

		Dim d As New System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			Dim obj As clsGXAgriStabilityAcresUnharvested = MapToObject(rdr)
			d.Add(obj.GetListKey(), obj)
		Loop
		rdr.Close()
		GetDictionary = d

	End Function

	Public Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)

		Return prvGXAgriStabilityAcresUnharvested.GetDictionary("", "")

	End Function

	Public Shared Function CountAll() As Integer

		Return prvGXAgriStabilityAcresUnharvested.Count("")

	End Function

	''' <summary>
	''' Returns Nothing without querying when either key part is empty. Otherwise the last row read
	''' wins, or the result is Nothing if none matched.
	''' </summary>
	Public Shared Function GetByKey(strAgriStabilityCommodityID As String, strFiscalYearID As String) As clsGXAgriStabilityAcresUnharvested

		Dim obj As clsGXAgriStabilityAcresUnharvested = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		If strAgriStabilityCommodityID = String.Empty Then
			Return Nothing
		End If
		If strFiscalYearID = String.Empty Then
			Return Nothing
		End If

		strWhere = "[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID) & " AND "
		strWhere &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
		rdr = prvGXAgriStabilityAcresUnharvested.GetDataReader(strWhere, "")
		Do While rdr.Read()
			obj = prvGXAgriStabilityAcresUnharvested.MapToObject(rdr)
		Loop
		rdr.Close()
		GetByKey = obj

	End Function

	''' <summary>
	''' There is no empty check here, so the RowID is queried as given, and the last matching row
	''' read is returned.
	''' </summary>
	Public Shared Function GetByRowID(strRowID As String) As clsGXAgriStabilityAcresUnharvested

		Dim obj As clsGXAgriStabilityAcresUnharvested = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		strWhere = "[RowID] = " & utlData.DbString(strRowID)
		rdr = prvGXAgriStabilityAcresUnharvested.GetDataReader(strWhere, "")
		Do While rdr.Read()
			obj = prvGXAgriStabilityAcresUnharvested.MapToObject(rdr)
		Loop
		rdr.Close()
		GetByRowID = obj

	End Function

	''' <summary>
	''' This method writes no sync log; the public Delete calls it and then writes the log entry.
	''' </summary>
	Private Shared Function DeleteByKey(strAgriStabilityCommodityID As String, strFiscalYearID As String) As Integer

		Dim strSQL As String = "DELETE FROM [AgriStabilityAcresUnharvested] WHERE "
		strSQL &= "[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID) & " AND "
		strSQL &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
		DeleteByKey = glbConnections.Connection.Execute(strSQL)

	End Function

	''' <summary>
	''' Deletes by the composite key but logs RowID, so obj needs all three values, as objects from
	''' MapToObject have.
	''' </summary>
	Public Shared Function Delete(ByRef obj As clsGXAgriStabilityAcresUnharvested) As Integer

		Delete = prvGXAgriStabilityAcresUnharvested.DeleteByKey(obj.AgriStabilityCommodityID, obj.FiscalYearID)

		mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.AgriStabilityAcresUnharvested, obj.RowID)

	End Function

	''' <summary>
	''' Loads the matching rows first, then deletes each through Delete, giving one log entry per
	''' row. The result adds up the Execute results and stays 0 when nothing matches.
	''' </summary>
	Public Shared Function DeleteWhere(strWhere As String) As Integer

		For Each obj In prvGXAgriStabilityAcresUnharvested.GetList(strWhere, "")
			DeleteWhere = DeleteWhere + prvGXAgriStabilityAcresUnharvested.Delete(obj)
		Next

	End Function

	''' <summary>
	''' The empty filter loads and deletes every row, one at a time.
	''' </summary>
	Public Shared Function DeleteAll() As Integer
		DeleteAll = prvGXAgriStabilityAcresUnharvested.DeleteWhere("")

	End Function

	''' <summary>
	''' Each By... helper wraps a single foreign key, formatted by DbStringFK, into the filter it
	''' passes on to Count, GetList, GetDictionary or DeleteWhere.
	''' </summary>
	Public Shared Function CountByAgriStabilityCommodityID(strAgriStabilityCommodityID As String) As Integer

		Return glbConnections.Connection.Count("[AgriStabilityAcresUnharvested]", "[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))

	End Function

	Public Shared Function GetListByAgriStabilityCommodityID(strAgriStabilityCommodityID As String) As System.Collections.Generic.List(Of clsGXAgriStabilityAcresUnharvested)

		Return prvGXAgriStabilityAcresUnharvested.GetList("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), "")

	End Function

	Public Shared Function GetDictionaryByAgriStabilityCommodityID(strAgriStabilityCommodityID As String) As System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)

		Return prvGXAgriStabilityAcresUnharvested.GetDictionary("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), "")

	End Function

	Public Shared Function DeleteByAgriStabilityCommodityID(strAgriStabilityCommodityID As String) As Integer

		Return prvGXAgriStabilityAcresUnharvested.DeleteWhere("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))

	End Function

	Public Shared Function CountByFiscalYearID(strFiscalYearID As String) As Integer

		Return glbConnections.Connection.Count("[AgriStabilityAcresUnharvested]", "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))

	End Function

	Public Shared Function GetListByFiscalYearID(strFiscalYearID As String) As System.Collections.Generic.List(Of clsGXAgriStabilityAcresUnharvested)

		Return prvGXAgriStabilityAcresUnharvested.GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")

	End Function

	Public Shared Function GetDictionaryByFiscalYearID(strFiscalYearID As String) As System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)

		Return prvGXAgriStabilityAcresUnharvested.GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")

	End Function

	Public Shared Function DeleteByFiscalYearID(strFiscalYearID As String) As Integer

		Return prvGXAgriStabilityAcresUnharvested.DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))

	End Function

	''' <summary>
	''' Runs its own aggregate query instead of going through GetSelectString, and writes no sync
	''' log. The fiscal year is formatted with DbString, and the single summed value is read through
	''' GetItemDecimal.
	''' </summary>
	Public Shared Function GetSumAcres(ByVal strFiscalYearID As String) As Decimal
		Return glbConnections.Connection.GetItemDecimal("SELECT SUM(Acres) FROM AgriStabilityAcresUnharvested WHERE [FiscalYearID] = " & utlData.DbString(strFiscalYearID))
	End Function

End Class
