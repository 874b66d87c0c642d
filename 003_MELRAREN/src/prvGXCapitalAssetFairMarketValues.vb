' Reads and writes rows of [CapitalAssetFairMarketValues], each a TotalValue for one
' CapitalAssetID in one Year and Month. The SQL text is built here and run through
' glbConnections.Connection. The Year, Month and CapitalAssetID triple is the key used by Update,
' Exists, GetByKey and Delete, while RowID is only generated on insert and used by the RowID
' lookups. Every read goes through GetSelectString and MapToObject; the list, hashtable and
' dictionary builders walk an open reader to its end and close it. Bulk deletes load the matching
' rows first and then delete each one by its key.
Option Strict Off
Option Explicit On

Friend Class prvGXCapitalAssetFairMarketValues
	
	
	
	
	' ======================================================
	'   PUBLIC INTERFACE 
	' ======================================================
	
	' ------------------------------------------------------
	'   DATA MODIFICATION METHODS
	' ------------------------------------------------------
	
	
	' Insert ------------------------------------------------
	Public Shared Function Insert(ByRef obj As clsGXCapitalAssetFairMarketValues) As Integer
		' Only RowID is generated when empty; Year, Month and CapitalAssetID must already be set,
		' because they form the key later calls use.
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If
		
		' Column list and VALUES list match by position only; keep them in step.
		Dim strSQL As String = "INSERT INTO [CapitalAssetFairMarketValues] ("
		strSQL = strSQL & "[RowID],"
		strSQL = strSQL & "[Year],"
		strSQL = strSQL & "[Month],"
		strSQL = strSQL & "[CapitalAssetID],"
		strSQL = strSQL & "[TotalValue]) VALUES ("
		
		strSQL = strSQL & utlData.DbString(obj.RowID) & ","
		strSQL = strSQL & utlData.DbString(obj.Year) & ","
		strSQL = strSQL & utlData.DbString(obj.Month) & ","
		strSQL = strSQL & utlData.DbStringFK(obj.CapitalAssetID) & ","
		strSQL = strSQL & utlData.DbString(obj.TotalValue) & ");"

		
		Return glbConnections.Connection.Execute(strSQL)
	End Function
	
	
	' Update ------------------------------------------------
	Public Shared Function Update(ByRef obj As clsGXCapitalAssetFairMarketValues) As Integer
		
		Dim strSQL As String = "UPDATE [CapitalAssetFairMarketValues] SET "
		' Only TotalValue is rewritten. Year, Month and CapitalAssetID on the object are not
		' stored but choose which row is updated, so moving a value to another period takes a
		' Delete and an Insert.
		strSQL = strSQL & "[TotalValue] = " & utlData.DbString(obj.TotalValue) 
		
		' GetPkWhereClause supplies the leading space and WHERE.
		strSQL = strSQL & GetPkWhereClause(obj)
		
		' Returns what Connection.Execute reports; this class keeps no cached record to clear.
		Update = glbConnections.Connection.Execute(strSQL)
	End Function
	
	
	' ------------------------------------------------------
	'   RETRIEVAL METHODS
	' ------------------------------------------------------
	
	' GetSelectString 
	' --------------------------------------------------------
	Private Shared Function GetSelectString(ByVal strWhere As String, _
	ByVal strOrderBy As String, ByVal intRows As Integer) As String
		
		Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
		' Drops the 7 characters of SELECT and its space from the full statement and puts SELECT
		' TOP(...) in their place, with intRows formatted by DbString. The two-argument overload
		' must keep starting with exactly that prefix.
		strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
		
		Return strSQL
	End Function
	Private Shared Function GetSelectString(ByVal strWhere As String, _
	ByVal strOrderBy As String) As String
		
		' Returns a SQL SELECT Statement
		Dim strSQL As String = "SELECT "
		

		' This column order fixes MapToObject's ordinals: RowID 0, Year 1, Month 2, CapitalAssetID
		' 3, TotalValue 4.
		strSQL = strSQL & "[RowID], [Year], [Month], [CapitalAssetID], [TotalValue] "
		
		strSQL = strSQL & "FROM [CapitalAssetFairMarketValues]"
		

		
		' An empty or Nothing filter or ordering omits its clause; both are appended as raw SQL
		' fragments without keywords.
		If Len(strWhere) > 0 Then
			strSQL = strSQL & " WHERE " & strWhere
		End If

		If Len(strOrderBy) > 0 Then
			strSQL = strSQL & " ORDER BY " & strOrderBy
		End If
		
		Return strSQL
	End Function
	
	
	' Exists
	' ----------------------------------------------------------
	Public Shared Function Exists(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strCapitalAssetID As String) As Boolean
		Dim strWhere As String = String.Empty
		
		' Matches the full composite key with the same three conditions as GetPkWhereClause,
		' GetByKey and DeleteByKey, and is true for any positive count.
		strWhere = "[Year] = " & utlData.DbString(intYear) & " AND "
		strWhere = strWhere & "[Month] = " & utlData.DbString(intMonth) & " AND "
		strWhere = strWhere & "[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID)
		
		Return (Count(strWhere) > 0)
	End Function
	
	
	' ExistsByRowID
	' ----------------------------------------------------------
	Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
		' True only for exactly one matching row; zero or several matches give False.
		Return (glbConnections.Connection.Count("[CapitalAssetFairMarketValues]", _
		"[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
	End Function
	
	
	' Count
	' --------------------------------------------------------
	Public Shared Function Count(ByVal strWhere As String) As Integer
		Return (glbConnections.Connection.Count("[CapitalAssetFairMarketValues]", strWhere))
	End Function
	
	
	' GetPkWhereClause
	' --------------------------------------------------------
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXCapitalAssetFairMarketValues) As String
		
		Dim strWhere As String = " WHERE "
		
		' The key conditions format CapitalAssetID with DbString, whereas the foreign key lookups
		' below use DbStringFK.
		strWhere = strWhere & "[Year] = " & utlData.DbString(obj.Year) & " AND "
		strWhere = strWhere & "[Month] = " & utlData.DbString(obj.Month) & " AND "
		strWhere = strWhere & "[CapitalAssetID] = " & utlData.DbString(obj.CapitalAssetID) 
		
		Return strWhere
	End Function
	
	
	' ========================================================
	'   OPEN DATA READER and DATASET METHODS
	' ========================================================
	
	
	' GetDataReader
	' --------------------------------------------------------
	Public Shared Function GetDataReader(ByVal strWhere As String, _
	ByVal strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function
	
	
	' GetDataReader
	' --------------------------------------------------------
	Public Shared Function GetDataReader(ByVal strWhere As String, _
	ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function
	
	
	' GetDataSet
	' --------------------------------------------------------
	Public Shared Function GetDataSet(ByVal strWhere As String, _
	ByVal strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function
	
	
	
	' ========================================================
	'   LIST METHODS
	' ========================================================
	
	' Map 
	' --------------------------------------------------------
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCapitalAssetFairMarketValues
		Dim obj As clsGXCapitalAssetFairMarketValues = New clsGXCapitalAssetFairMarketValues()
		
		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.Year, 1)
		rdr.MapValue(obj.Month, 2)
		rdr.MapValue(obj.CapitalAssetID, 3)
		rdr.MapValue(obj.TotalValue, 4)
		
		Return obj
	End Function
	
	' Single Table List Functions
	
	' GetHashTable
	' --------------------------------------------------------
	Public Shared Function GetHashTable(ByVal strWhere As String, _
	ByVal strOrderBy As String) As Hashtable
		Dim rdr As clsDbReader
		' Entries are keyed by each object's GetListKey. Hashtable.Add throws when two rows give
		' the same key, so the filter must not return such rows.
		Dim objList As Hashtable = New Hashtable()
		Dim obj As clsGXCapitalAssetFairMarketValues
		
		rdr = GetDataReader(strWhere, strOrderBy)
		
		Do While rdr.Read()
			obj = prvGXCapitalAssetFairMarketValues.MapToObject(rdr)
			objList.Add(obj.GetListKey(), obj)
		Loop
		
		rdr.Close()
		Return objList
	End Function
	
	
	' GetArrayList
	' --------------------------------------------------------
	Public Shared Function GetArrayList(ByVal strWhere As String, _
	ByVal strOrderBy As String) As ArrayList
		Dim rdr As clsDbReader
		' Same rows as GetList in reader order, but in an untyped ArrayList.
		Dim objList As ArrayList = New ArrayList()
		Dim obj As clsGXCapitalAssetFairMarketValues
		
		rdr = GetDataReader(strWhere, strOrderBy)
		
		Do While rdr.Read()
			obj = prvGXCapitalAssetFairMarketValues.MapToObject(rdr)
			objList.Add(obj)
		Loop
		
		rdr.Close()
		Return objList
	End Function
	
	
	' GetList
	' --------------------------------------------------------
	Public Shared Function GetList(ByVal strWhere As String, _
	ByVal strOrderBy As String) As System.Collections.Generic.List(Of clsGXCapitalAssetFairMarketValues)
		Dim rdr As clsDbReader
		' No match gives an empty list, not Nothing; the reader is closed after the last row.
		Dim objList As System.Collections.Generic.List(Of clsGXCapitalAssetFairMarketValues) = New System.Collections.Generic.List(Of clsGXCapitalAssetFairMarketValues)
		
		rdr = GetDataReader(strWhere, strOrderBy)
		
		Do While rdr.Read()
			objList.Add(prvGXCapitalAssetFairMarketValues.MapToObject(rdr))
		Loop

		rdr.Close()
		Return objList
	End Function
	Public Shared Function GetTopList(ByVal strWhere As String, _
	ByVal strOrderBy As String, ByVal intRows As Integer) As System.Collections.Generic.List(Of clsGXCapitalAssetFairMarketValues)
		Dim rdr As clsDbReader
		Dim objList As System.Collections.Generic.List(Of clsGXCapitalAssetFairMarketValues) = New System.Collections.Generic.List(Of clsGXCapitalAssetFairMarketValues)
		
		' Same loop as GetList, limited to intRows rows through the TOP form of GetSelectString.
		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		
		Do While rdr.Read()
			objList.Add(prvGXCapitalAssetFairMarketValues.MapToObject(rdr))
		Loop
		
		rdr.Close()
		Return objList
	End Function
	
	Public Shared Function GetListAll() As System.Collections.Generic.List(Of clsGXCapitalAssetFairMarketValues)
		Return GetList("", "")
	End Function
	
	' GetDictionary
	' --------------------------------------------------------
	Public Shared Function GetDictionary(ByVal strWhere As String, _
	ByVal strOrderBy As String) As Generic.Dictionary(Of String, clsGXCapitalAssetFairMarketValues)
		Dim rdr As clsDbReader
		' Same as GetHashTable with a typed dictionary; Dictionary.Add also throws on a repeated
		' GetListKey value.
		Dim objList As Generic.Dictionary(Of String, clsGXCapitalAssetFairMarketValues) = New Generic.Dictionary(Of String, clsGXCapitalAssetFairMarketValues)
		Dim obj As clsGXCapitalAssetFairMarketValues
		
		rdr = GetDataReader(strWhere, strOrderBy)
		
		Do While rdr.Read()
			obj = prvGXCapitalAssetFairMarketValues.MapToObject(rdr)
			objList.Add(obj.GetListKey(), obj)
		Loop
		
		rdr.Close()
		Return objList
	End Function
	
	Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXCapitalAssetFairMarketValues)
		Return GetDictionary("", "")
	End Function
	
	Public Shared Function CountAll() As Integer
		' The empty filter is passed unchanged to Connection.Count.
		Return Count("")
	End Function
	
	Public Shared Function GetByKey(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strCapitalAssetID As String) As clsGXCapitalAssetFairMarketValues
		
		Dim objRecord As clsGXCapitalAssetFairMarketValues = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty
		
		' An empty CapitalAssetID returns Nothing at once without a query; Year and Month are not
		' checked.
		If (strCapitalAssetID = String.Empty) Then
			Return Nothing
		End If
		
		rdr = GetDataReader("[Year] = " & utlData.DbString(intYear) & " AND " & _
			"[Month] = " & utlData.DbString(intMonth) & " AND " & _
			"[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID), "")
		
		' If several rows match, the last one read is returned; with no match the result stays
		' Nothing.
		Do While rdr.Read()
			objRecord = prvGXCapitalAssetFairMarketValues.MapToObject(rdr)
		Loop
		
		rdr.Close()
		Return objRecord
	End Function
	
	' GetByRowID
	' --------------------------------------------------------
	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXCapitalAssetFairMarketValues
		
		Dim objRecord As clsGXCapitalAssetFairMarketValues = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty
		
		' There is no empty check here: an empty RowID still runs the query. If no row matches the
		' result is Nothing, and with several matches the last one read is returned.
		rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
		
		Do While rdr.Read()
			objRecord = prvGXCapitalAssetFairMarketValues.MapToObject(rdr)
		Loop
		
		rdr.Close()
		Return objRecord
	End Function
	
	' Delete 
	' --------------------------------------------------------
	Private Shared Function DeleteByKey(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strCapitalAssetID As String) As Integer
		
		' Deletes by the composite key only. Being private, it is reached through Delete,
		' DeleteWhere or DeleteByCapitalAssetID.
		Dim strSQL As String = "DELETE FROM [CapitalAssetFairMarketValues] WHERE "
		strSQL = strSQL & "[Year] = " & utlData.DbString(intYear) & " AND "
		strSQL = strSQL & "[Month] = " & utlData.DbString(intMonth) & " AND "
		strSQL = strSQL & "[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID) 
		
		Return glbConnections.Connection.Execute(strSQL)
	End Function
	Public Shared Function Delete(ByRef obj As clsGXCapitalAssetFairMarketValues) As Integer
		' Uses the object's key fields, not its RowID, so an object whose key changed after
		' loading deletes whichever row now has that key.
		Return DeleteByKey(obj.Year, obj.Month, obj.CapitalAssetID)
	End Function
	
	' DeleteWhere 
	' --------------------------------------------------------
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
		Dim intCount As Integer
		
		' GetList reads every matching row before any delete runs, and then each row is deleted on
		' its own key, one statement per row. intCount starts at 0, so no match returns 0;
		' otherwise it sums what each Execute returns.
		For Each obj As clsGXCapitalAssetFairMarketValues In GetList(strWhere, "")
			intCount = intCount + Delete(obj)
		Next
		
		Return intCount
	End Function
	
	
	Public Shared Function DeleteAll() As Integer
		' The empty filter loads every row and deletes them one by one.
		Return DeleteWhere("")
	End Function
	
	' Foreign Key  Functions
	
	' CountByCapitalAssetID
	' --------------------------------------------------------
	Public Shared Function CountByCapitalAssetID( _
	ByVal strCapitalAssetID As String) As Integer

		' Foreign key lookups format the asset ID with DbStringFK.
		Return glbConnections.Connection.Count("[CapitalAssetFairMarketValues]", _
			"[CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID))
	End Function
	
	' GetListByCapitalAssetID
	' --------------------------------------------------------
	Public Shared Function GetListByCapitalAssetID( _
	ByVal strCapitalAssetID As String) As System.Collections.Generic.List(Of clsGXCapitalAssetFairMarketValues)

		Return GetList("[CapitalAssetID] = " & _
			utlData.DbStringFK(strCapitalAssetID), "")
	End Function
	
	' GetDictionaryByCapitalAssetID
	' --------------------------------------------------------
	Public Shared Function GetDictionaryByCapitalAssetID( _
	ByVal strCapitalAssetID As String) As Generic.Dictionary(Of String, clsGXCapitalAssetFairMarketValues)
		
		Return GetDictionary("[CapitalAssetID] = " & _
			utlData.DbStringFK(strCapitalAssetID), "")
	End Function
	
	' DeleteByCapitalAssetID
	' --------------------------------------------------------
	Public Shared Function DeleteByCapitalAssetID( _
	ByVal strCapitalAssetID As String) As Integer
		
		' Goes through DeleteWhere, so each matching row is loaded and then deleted individually
		' by its composite key.
		Return DeleteWhere("[CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID))
	End Function
	
	' GetListByYear
	' --------------------------------------------------------
	Public Shared Function GetListByYear( _
	ByVal intYear As Integer) As System.Collections.Generic.List(Of clsGXCapitalAssetFairMarketValues)
		
		' Unordered list of the values for one Year, across every asset and month.
		Return GetList("[Year] = " & utlData.DbString(intYear), String.Empty)
	End Function
	
End Class
