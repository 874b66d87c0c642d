''' <summary>
''' Provides shared data-access routines for the AgriStabilityAcresPlanted table. Each routine
''' builds a SQL string and sends it through glbConnections.Connection. Reads go through
''' GetSelectString, which fixes the column order that MapToObject depends on, and every list,
''' dictionary or single-row getter walks a clsDbReader and turns each row into a
''' clsGXAgriStabilityAcresPlanted. UPDATE and DELETE statements find a row by
''' AgriStabilityAcresPlantedID, while the separate RowID is what goes to mgrGXSynchronizationLog
''' after each Insert, Update and Delete. Bulk deletes first load the matching rows and then delete
''' them one at a time, so each row gets its own log entry.
''' </summary>
Friend Class prvGXAgriStabilityAcresPlanted


	''' <summary>
	''' Missing identifiers are assigned on obj itself before the statement is built, and obj is
	''' ByRef, so after the call the caller's object carries the RowID and
	''' AgriStabilityAcresPlantedID that were written.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXAgriStabilityAcresPlanted) as Integer

		' An empty RowID or AgriStabilityAcresPlantedID gets a fresh value from
		' Connection.GetGuid, while a non-empty value is kept as given, so callers can supply
		' their own keys.
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
		If obj.AgriStabilityAcresPlantedID = String.Empty Then obj.AgriStabilityAcresPlantedID = glbConnections.Connection.GetGuid()

		' The column list and the VALUES list must stay in the same order. The three foreign keys
		' are formatted with DbStringFK and the other values with DbString.
		Dim strSQL As String = "INSERT INTO [AgriStabilityAcresPlanted] ("
		strSQL &= "[RowID],"
		strSQL &= "[AgriStabilityAcresPlantedID],"
		strSQL &= "[AgriStabilityCommodityID],"
		strSQL &= "[AccountID],"
		strSQL &= "[FiscalYearID],"
		strSQL &= "[Acres]) VALUES ("
		strSQL &= utlData.DbString(obj.RowID) & ","
		strSQL &= utlData.DbString(obj.AgriStabilityAcresPlantedID) & ","
		strSQL &= utlData.DbStringFK(obj.AgriStabilityCommodityID) & ","
		strSQL &= utlData.DbStringFK(obj.AccountID) & ","
		strSQL &= utlData.DbStringFK(obj.FiscalYearID) & ","
		strSQL &= utlData.DbString(obj.Acres) & ");"

		' The return value is whatever Connection.Execute reports for the statement.
		Insert = glbConnections.Connection.Execute(strSQL)

		' The sync log entry is written once Execute returns, whatever number it reported. The
		' entry is keyed by RowID, not by AgriStabilityAcresPlantedID.
		mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.AgriStabilityAcresPlanted, obj.RowID)

	End Function

	''' <summary>
	''' Rewrites every non-key column from obj and matches the row on AgriStabilityAcresPlantedID
	''' through GetPkWhereClause. Neither RowID nor the primary key changes here, yet the log call
	''' uses obj.RowID, so obj should hold the stored row's RowID, as objects built by MapToObject
	''' do.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXAgriStabilityAcresPlanted) As Integer

		Dim strSQL As String = "UPDATE [AgriStabilityAcresPlanted] SET "
		strSQL &= "[AgriStabilityCommodityID] = " & utlData.DbStringFK(obj.AgriStabilityCommodityID) & ","
		strSQL &= "[AccountID] = " & utlData.DbStringFK(obj.AccountID) & ","
		strSQL &= "[FiscalYearID] = " & utlData.DbStringFK(obj.FiscalYearID) & ","
		strSQL &= "[Acres] = " & utlData.DbString(obj.Acres)
		strSQL &= GetPkWhereClause(obj)

		Update = glbConnections.Connection.Execute(strSQL)

		mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.AgriStabilityAcresPlanted, obj.RowID)

	End Function

	''' <summary>
	''' Builds the plain query, then drops its first seven characters, which are exactly the "SELECT
	''' " prefix written by the other overload, and puts "SELECT TOP(...) " in their place. The
	''' limit therefore lands right after SELECT, and changing that prefix in the other overload
	''' would break the cut.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String

		Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
		''https://www.w3schools.com/sql/sql_top.asp
		strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
		GetSelectString = strSQL

	End Function

	''' <summary>
	''' The column order here is the ordinal order MapToObject reads, 0 RowID through 5 Acres, so
	''' any change must be mirrored there. An empty strWhere or strOrderBy leaves that clause out,
	''' which is how the ...All methods reach the whole table. Both arguments are inserted as SQL
	''' text without further formatting.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String

		Dim strSQL As String = "SELECT "
		strSQL &= "[RowID], [AgriStabilityAcresPlantedID], [AgriStabilityCommodityID], [AccountID], [FiscalYearID], [Acres] "
		strSQL &= "FROM [AgriStabilityAcresPlanted]"
		If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
		If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy
		GetSelectString = strSQL

	End Function

	''' <summary>
	''' True when at least one row has the given AgriStabilityAcresPlantedID.
	''' </summary>
	Public Shared Function Exists(strAgriStabilityAcresPlantedID As String) As Boolean

		Dim strWhere As String = String.Empty
		strWhere = "[AgriStabilityAcresPlantedID] = " & utlData.DbString(strAgriStabilityAcresPlantedID)
		Return Count(strWhere) > 0

	End Function

	''' <summary>
	''' Compares the count with 1, so the result is False both when no row has the RowID and when
	''' more than one does.
	''' </summary>
	Public Shared Function ExistsByRowID(strRowID As String) As Boolean

		Return glbConnections.Connection.Count("[AgriStabilityAcresPlanted]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1

	End Function

	''' <summary>
	''' strWhere is handed to Connection.Count unchanged, and CountAll passes an empty string.
	''' </summary>
	Public Shared Function Count(strWhere As String) As Integer

		Return glbConnections.Connection.Count("[AgriStabilityAcresPlanted]", strWhere)

	End Function

	''' <summary>
	''' Used by Update. The clause starts with a space so it can be appended directly after the SET
	''' list.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXAgriStabilityAcresPlanted) As String

		GetPkWhereClause = " WHERE " &
							"[AgriStabilityAcresPlantedID] = " & utlData.DbString(obj.AgriStabilityAcresPlantedID)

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
	''' Reads by ordinal position, not by column name, so indexes 0 to 5 must match the column list
	''' in GetSelectString. A reader from any other query would fill the wrong fields.
	''' </summary>
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgriStabilityAcresPlanted

		Dim obj As New clsGXAgriStabilityAcresPlanted()
		With obj

			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.AgriStabilityAcresPlantedID, 1)
			rdr.MapValue(.AgriStabilityCommodityID, 2)
			rdr.MapValue(.AccountID, 3)
			rdr.MapValue(.FiscalYearID, 4)
			rdr.MapValue(.Acres, 5)

		End With

		MapToObject = obj

	End Function

	''' <summary>
	''' Keys each object by its GetListKey, and Hashtable.Add throws an ArgumentException if two
	''' rows give the same key.
	''' </summary>
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As System.Collections.Hashtable

		Dim ht As New System.Collections.Hashtable()
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			Dim obj As clsGXAgriStabilityAcresPlanted = MapToObject(rdr)
			ht.Add(obj.GetListKey(), obj)
		Loop
		rdr.Close()
		GetHashTable = ht

	End Function

	''' <summary>
	''' Same as GetList but returns an untyped ArrayList. Row order follows strOrderBy, or whatever
	''' order the database returns when it is empty.
	''' </summary>
	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As System.Collections.ArrayList

		Dim ht As New System.Collections.ArrayList()
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			Dim obj As clsGXAgriStabilityAcresPlanted = MapToObject(rdr)
			ht.Add(obj)
		Loop
		rdr.Close()
		GetArrayList = ht

	End Function

	Public Shared Function GetList(strWhere As String, strOrderBy As String) As System.Collections.Generic.List(Of clsGXAgriStabilityAcresPlanted)

		Dim lst As New System.Collections.Generic.List(Of clsGXAgriStabilityAcresPlanted)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			lst.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		GetList = lst

	End Function

	''' <summary>
	''' Like GetList, but the query carries a TOP limit of intRows. Pass strOrderBy to control which
	''' rows are kept, since TOP takes the first rows after ordering.
	''' </summary>
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As System.Collections.Generic.List(Of clsGXAgriStabilityAcresPlanted)

		Dim lst As New System.Collections.Generic.List(Of clsGXAgriStabilityAcresPlanted)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read()
			lst.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		GetTopList = lst

	End Function

	Public Shared Function GetListAll() As System.Collections.Generic.List(Of clsGXAgriStabilityAcresPlanted)

		Return prvGXAgriStabilityAcresPlanted.GetList("", "")

	End Function

	''' <summary>
	''' Generic counterpart of GetHashTable; Dictionary.Add also throws on a duplicate GetListKey.
	''' </summary>
	Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresPlanted)

		Dim d As New System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresPlanted)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			Dim obj As clsGXAgriStabilityAcresPlanted = MapToObject(rdr)
			d.Add(obj.GetListKey(), obj)
		Loop
		rdr.Close()
		GetDictionary = d

	End Function

	Public Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresPlanted)

		Return prvGXAgriStabilityAcresPlanted.GetDictionary("", "")

	End Function

	Public Shared Function CountAll() As Integer

		Return prvGXAgriStabilityAcresPlanted.Count("")

	End Function

	''' <summary>
	''' An empty ID returns Nothing without querying. If no row matches, the result is Nothing, and
	''' if several matched, the loop would keep the last one read.
	''' </summary>
	Public Shared Function GetByKey(strAgriStabilityAcresPlantedID As String) As clsGXAgriStabilityAcresPlanted

		Dim obj As clsGXAgriStabilityAcresPlanted = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		If strAgriStabilityAcresPlantedID = String.Empty Then
			Return Nothing
		End If

		strWhere = "[AgriStabilityAcresPlantedID] = " & utlData.DbString(strAgriStabilityAcresPlantedID)
		rdr = prvGXAgriStabilityAcresPlanted.GetDataReader(strWhere, "")
		Do While rdr.Read()
			obj = prvGXAgriStabilityAcresPlanted.MapToObject(rdr)
		Loop
		rdr.Close()
		GetByKey = obj

	End Function

	''' <summary>
	''' Unlike GetByKey, there is no empty-string check, so an empty RowID is still sent as a query.
	''' </summary>
	Public Shared Function GetByRowID(strRowID As String) As clsGXAgriStabilityAcresPlanted

		Dim obj As clsGXAgriStabilityAcresPlanted = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		strWhere = "[RowID] = " & utlData.DbString(strRowID)
		rdr = prvGXAgriStabilityAcresPlanted.GetDataReader(strWhere, "")
		Do While rdr.Read()
			obj = prvGXAgriStabilityAcresPlanted.MapToObject(rdr)
		Loop
		rdr.Close()
		GetByRowID = obj

	End Function

	''' <summary>
	''' This method writes no sync log; the public Delete calls it and then adds the log entry.
	''' </summary>
	Private Shared Function DeleteByKey(strAgriStabilityAcresPlantedID As String) As Integer

		Dim strSQL As String = "DELETE FROM [AgriStabilityAcresPlanted] WHERE "
		strSQL &= "[AgriStabilityAcresPlantedID] = " & utlData.DbString(strAgriStabilityAcresPlantedID)
		DeleteByKey = glbConnections.Connection.Execute(strSQL)

	End Function

	''' <summary>
	''' Deletes by AgriStabilityAcresPlantedID but logs obj.RowID, so obj needs both values, as
	''' objects from MapToObject have.
	''' </summary>
	Public Shared Function Delete(ByRef obj As clsGXAgriStabilityAcresPlanted) As Integer

		Delete = prvGXAgriStabilityAcresPlanted.DeleteByKey(obj.AgriStabilityAcresPlantedID)

		mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.AgriStabilityAcresPlanted, obj.RowID)

	End Function

	''' <summary>
	''' Loads all matching rows first, then deletes them one by one through Delete, so each removed
	''' row gets its own log entry. The result is the sum of the Execute results: three matching
	''' rows each reporting 1 give 3, and with no matching rows the loop never runs and the function
	''' returns 0.
	''' </summary>
	Public Shared Function DeleteWhere(strWhere As String) As Integer

		For Each obj In prvGXAgriStabilityAcresPlanted.GetList(strWhere, "")
			DeleteWhere = DeleteWhere + prvGXAgriStabilityAcresPlanted.Delete(obj)
		Next

	End Function

	''' <summary>
	''' The empty filter means every row in the table is loaded and deleted individually.
	''' </summary>
	Public Shared Function DeleteAll() As Integer
		DeleteAll = prvGXAgriStabilityAcresPlanted.DeleteWhere("")

	End Function

	''' <summary>
	''' Each By... helper wraps one foreign key, formatted with DbStringFK, into a WHERE clause and
	''' passes it on to Count, GetList, GetDictionary or DeleteWhere.
	''' </summary>
	Public Shared Function CountByAgriStabilityCommodityID(strAgriStabilityCommodityID As String) As Integer

		Return glbConnections.Connection.Count("[AgriStabilityAcresPlanted]", "[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))

	End Function

	Public Shared Function GetListByAgriStabilityCommodityID(strAgriStabilityCommodityID As String) As System.Collections.Generic.List(Of clsGXAgriStabilityAcresPlanted)

		Return prvGXAgriStabilityAcresPlanted.GetList("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), "")

	End Function

	Public Shared Function GetDictionaryByAgriStabilityCommodityID(strAgriStabilityCommodityID As String) As System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresPlanted)

		Return prvGXAgriStabilityAcresPlanted.GetDictionary("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), "")

	End Function

	Public Shared Function DeleteByAgriStabilityCommodityID(strAgriStabilityCommodityID As String) As Integer

		Return prvGXAgriStabilityAcresPlanted.DeleteWhere("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))

	End Function

	Public Shared Function CountByAccountID(strAccountID As String) As Integer

		Return glbConnections.Connection.Count("[AgriStabilityAcresPlanted]", "[AccountID] = " & utlData.DbStringFK(strAccountID))

	End Function

	Public Shared Function GetListByAccountID(strAccountID As String) As System.Collections.Generic.List(Of clsGXAgriStabilityAcresPlanted)

		Return prvGXAgriStabilityAcresPlanted.GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")

	End Function

	Public Shared Function GetDictionaryByAccountID(strAccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresPlanted)

		Return prvGXAgriStabilityAcresPlanted.GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")

	End Function

	Public Shared Function DeleteByAccountID(strAccountID As String) As Integer

		Return prvGXAgriStabilityAcresPlanted.DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))

	End Function

	Public Shared Function CountByFiscalYearID(strFiscalYearID As String) As Integer

		Return glbConnections.Connection.Count("[AgriStabilityAcresPlanted]", "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))

	End Function

	Public Shared Function GetListByFiscalYearID(strFiscalYearID As String) As System.Collections.Generic.List(Of clsGXAgriStabilityAcresPlanted)

		Return prvGXAgriStabilityAcresPlanted.GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")

	End Function

	Public Shared Function GetDictionaryByFiscalYearID(strFiscalYearID As String) As System.Collections.Generic.Dictionary(Of String, clsGXAgriStabilityAcresPlanted)

		Return prvGXAgriStabilityAcresPlanted.GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")

	End Function

	Public Shared Function DeleteByFiscalYearID(strFiscalYearID As String) As Integer

		Return prvGXAgriStabilityAcresPlanted.DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))

	End Function

	''' <summary>
	''' Returns the first row of the list, or Nothing when none match. No ORDER BY is given, so if
	''' several rows share the account and fiscal year, which one comes first is up to the database.
	''' </summary>
	Public Shared Function GetByAccountIDFiscalYearID(strAccountID As String, strFiscalYearID As String) As clsGXAgriStabilityAcresPlanted

		Dim lst As System.Collections.Generic.List(Of clsGXAgriStabilityAcresPlanted) = GetList("[AccountID] = " & utlData.DbStringFK(strAccountID) & " AND [FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
		If lst.Count = 0 Then
			GetByAccountIDFiscalYearID = Nothing
		Else
			GetByAccountIDFiscalYearID = lst(0)
		End If

	End Function

	''' <summary>
	''' Follows the same pattern as GetByAccountIDFiscalYearID, matching on commodity and fiscal
	''' year instead.
	''' </summary>
	Public Shared Function GetByAgriStabilityCommodityIDFiscalYearID(strAgriStabilityCommodityID As String, strFiscalYearID As String) As clsGXAgriStabilityAcresPlanted

		Dim lst As System.Collections.Generic.List(Of clsGXAgriStabilityAcresPlanted) = GetList("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID) & " AND [FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
		If lst.Count = 0 Then
			GetByAgriStabilityCommodityIDFiscalYearID = Nothing
		Else
			GetByAgriStabilityCommodityIDFiscalYearID = lst(0)
		End If

	End Function


End Class
