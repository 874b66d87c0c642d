''' <summary>
''' Reads and writes rows of the EmployeeRL1Numbers table through the shared
''' glbConnections.Connection, building each SQL statement as a string with values formatted by
''' utlData. Update, delete and key lookup find a row by the pair EmployeeID and Index. RowID is a
''' separate generated identifier that Insert fills in and that GetByRowID and ExistsByRowID search
''' by. Every read goes through GetSelectString, and MapToObject depends on its fixed column order
''' to turn each reader row into a clsGXEmployeeRL1Numbers. The list, dictionary and hashtable
''' readers each loop a clsDbReader to its end and close it before returning.
''' </summary>
Class prvGXEmployeeRL1Numbers

#Region "Public Methods"

	Public Shared Function Insert(ByRef obj as clsGXEmployeeRL1Numbers) as Integer

		' A RowID is generated only when the object has none, so the object passed in carries its
		' new RowID after the call, and a RowID that is already set is kept.
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If

		Dim sql2 As String = "INSERT INTO [EmployeeRL1Numbers] ("
		sql2 &= "[RowID],"
		sql2 &= "[EmployeeID],"
		sql2 &= "[Index],"
		sql2 &= "[RL1Number]) VALUES ("
		sql2 &= utlData.DbString(obj.RowID) & ","
		sql2 &= utlData.DbStringFK(obj.EmployeeID) & ","
		sql2 &= utlData.DbString(obj.Index) & ","
		sql2 &= utlData.DbString(obj.RL1Number) & ");"

		return glbConnections.Connection.Execute(sql2)

	End Function

	Public Shared Function Update(ByRef obj As clsGXEmployeeRL1Numbers) As Integer

		' Only RL1Number is changed, and EmployeeID and Index form the WHERE clause, so this
		' method cannot move a row to another key.
		Dim sql As String = "UPDATE [EmployeeRL1Numbers] SET "
		sql &= "[RL1Number] = " & utlData.DbString(obj.RL1Number)
		sql &= GetPkWhereClause(obj)

		Return glbConnections.Connection.Execute(sql)

	End Function

	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) as string

		Dim sql2 As String = GetSelectString(strWhere, strOrderBy)
		' Substring(7) drops the leading "SELECT " (seven characters) of the unlimited query, so
		' with intRows 5 "SELECT [RowID], ..." becomes "SELECT TOP(5) [RowID], ..."; this depends
		' on the two-argument overload always starting with exactly that text.
		sql2 = "SELECT TOP(" & utlData.DbString(intRows) & ") " & sql2.Substring(7)
		return sql2

	End Function

	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) as string

		Dim sql As String = "SELECT "
		' This column order fixes the ordinals 0 to 3 read in MapToObject; reordering one without
		' the other puts values into the wrong fields.
		sql &= "[RowID], [EmployeeID], [Index], [RL1Number] "
		sql &= "FROM [EmployeeRL1Numbers]"

		' Len returns 0 for Nothing as well as for an empty string, so either value leaves out the
		' WHERE or ORDER BY clause.
		If (Len(strWhere) > 0) Then sql &= " WHERE " & strWhere
		If (Len(strOrderBy) > 0) Then sql &= " ORDER BY " & strOrderBy
		return sql

	End Function

	Public Shared Function Exists(ByVal strEmployeeID As String, ByVal intIndex As Integer) As Boolean

		Dim strWhere As String = String.Empty

		' Returns True when at least one row has this EmployeeID and Index.
		Return (Count("[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND " &
			"[Index] = " & utlData.DbString(intIndex)) > 0)

	End Function

	Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
	
		' Requires exactly one match, so both no row and several rows with the same RowID give
		' False.
		Return (glbConnections.Connection.Count("[EmployeeRL1Numbers]", "[RowID] = " & utlData.DbStringFK(strRowID))=1)
	
	End Function
	
	Public Shared Function Count(ByVal strWhere As String) As Integer

		Return glbConnections.Connection.Count("[EmployeeRL1Numbers]", strWhere)

	End Function

	Private Shared Function GetPkWhereClause(byref obj as clsGXEmployeeRL1Numbers) As String

		' The leading space lets Update append this clause directly after its SET expression.
		Return " WHERE " & _
			"[EmployeeID] = " & utlData.DbString(obj.EmployeeID) & " AND " & 
			"[Index] = " & utlData.DbString(obj.Index)

	End Function

	Public Shared Function GetDataReader(ByVal strWhere As String, strOrderBy as String) As clsDbReader
	
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
				
	End Function

	Public Shared Function GetDataReader(ByVal strWhere As String, strOrderBy as String, ByVal intRows As Integer) As clsDbReader
	
	return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
				
	End Function

	Public Shared Function GetDataSet(ByVal strWhere As String, strOrderBy as String) As System.Data.DataSet
	
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
		
	End Function

	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEmployeeRL1Numbers
	
		Dim obj As New clsGXEmployeeRL1Numbers()
	
		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.EmployeeID, 1)
		rdr.MapValue(obj.Index, 2)
		rdr.MapValue(obj.RL1Number, 3)

		Return obj
			
	End Function

	Public Shared Function GetHashTable(ByVal strWhere As String, strOrderBy as String) As Hashtable
		
		Dim objHashtable As New Hashtable
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		
		While rdr.Read()
			Dim obj As clsGXEmployeeRL1Numbers = MapToObject(rdr)
			' Hashtable.Add throws if two rows produce the same GetListKey value, so the call
			' either returns one entry per key or fails.
			objHashtable.Add(obj.GetListKey(), obj)
		End While
		
		rdr.Close()		
		
		Return objHashtable
				
	End Function

	Public Shared Function GetArrayList(ByVal strWhere As String, strOrderBy as String) As ArrayList
		
		Dim list As ArrayList = New ArrayList
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		
		While rdr.Read
			Dim obj As clsGXEmployeeRL1Numbers =  MapToObject(rdr)
			list.Add(obj)
		End While
		
		rdr.Close()		
		Return list
				
	End Function

	Public Shared Function GetList(ByVal strWhere As String, strOrderBy as String) As List(Of clsGXEmployeeRL1Numbers)
		
		Dim list As New List(Of clsGXEmployeeRL1Numbers)		
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)			

		While rdr.Read()

			list.Add(MapToObject(rdr))		
				
		End While
		
		rdr.Close()
		Return list
		
	End Function

	Public Shared Function GetTopList(ByVal strWhere As String, strOrderBy as String, ByVal intRows As Integer) As List(Of clsGXEmployeeRL1Numbers)
		
		Dim list As New List(Of clsGXEmployeeRL1Numbers)		
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)			

		While rdr.Read()

			list.Add(MapToObject(rdr))		
				
		End While
		
		rdr.Close()
		Return list
		
	End Function

	Public Shared Function GetListAll() As List(Of clsGXEmployeeRL1Numbers)
	
		' Rows come back ordered by EmployeeID, then Index.
		Return GetList("","[EmployeeID],[Index]")
	
	End Function
	
	Public Shared Function GetDictionary(ByVal strWhere As String, strOrderBy as String) As Dictionary(Of String, clsGXEmployeeRL1Numbers)
		
		Dim dictionary As New Dictionary(Of String, clsGXEmployeeRL1Numbers)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)			

		While rdr.Read()

			Dim obj As clsGXEmployeeRL1Numbers = MapToObject(rdr)
			' As in GetHashTable, a repeated GetListKey value makes Dictionary.Add throw.
			dictionary.Add(obj.GetListKey, obj)
				
		End While
		
		rdr.Close()
		Return dictionary
						
	End Function

	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEmployeeRL1Numbers)
	
		Return GetDictionary("","[EmployeeID],[Index]")
	
	End Function
	
	Public Shared Function CountAll() As Integer

		Return Count("")

	End Function

	Public Shared Function GetByKey(ByVal strEmployeeID As String, ByVal intIndex As Integer) As clsGXEmployeeRL1Numbers

		Dim obj As clsGXEmployeeRL1Numbers = Nothing
		Dim strWhere As String = String.Empty

		' An empty EmployeeID returns Nothing without querying the database.
		If (strEmployeeID = String.Empty) Then Return Nothing

		Dim rdr As clsDbReader = GetDataReader("[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND " &
			"[Index] = " & utlData.DbString(intIndex),	"")
	
		' The loop keeps the last row read, so if several rows share the key, the last one
		' returned wins; if no row matches, Nothing is returned.
		While rdr.Read()
			obj = MapToObject(rdr)
		End While
		rdr.Close()		

		Return obj

	End Function

	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEmployeeRL1Numbers
		
		Dim obj As clsGXEmployeeRL1Numbers = Nothing
		Dim strWhere As String = String.Empty
		
		' Unlike GetByKey, this method has no check for an empty RowID, and the query runs as
		' given.
		Dim rdr As clsDbReader = GetDataReader("[RowID] = " & utlData.DbString(strRowID),	"")
	
		While rdr.Read()
			obj = MapToObject(rdr)
		End While
		
		rdr.Close()		
		Return obj
		
	End Function
	
	Private Shared Function DeleteByKey(ByVal strEmployeeID As String, ByVal intIndex As Integer) As Integer

		Dim sql As String = "DELETE FROM [EmployeeRL1Numbers] WHERE "
		sql &= "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND "
		sql &= "[Index] = " & utlData.DbString(intIndex)

		Return glbConnections.Connection.Execute(sql)

	End Function

	Public Shared Function Delete(ByRef obj as clsGXEmployeeRL1Numbers) As Integer

		' Deletes by EmployeeID and Index rather than by RowID, so any other row sharing that key
		' is removed too.
		Return DeleteByKey(obj.EmployeeID, obj.Index)

	End Function

	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
	
		Dim intReturn As Integer
		' Matching rows are loaded first and then deleted one at a time by key. The return value
		' adds up the counts from each Execute, so it is 0 when nothing matches.
		For Each o As clsGXEmployeeRL1Numbers In GetList(strWhere, "")
			intReturn = intReturn + Delete(o)
		Next
		Return intReturn
	
	End Function

	Public Shared Function DeleteAll() As Integer
	
		' An empty filter makes GetSelectString omit the WHERE clause, so every row is loaded and
		' deleted.
		Return DeleteWhere("")
	
	End Function
	
	Public Shared Function CountByEmployeeID(ByVal strEmployeeID As String) As Integer
	
		Return glbConnections.Connection.Count("[EmployeeRL1Numbers]", "[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))

	End Function

	public Shared Function GetListByEmployeeID(ByVal strEmployeeID As String) As List(Of clsGXEmployeeRL1Numbers)
		
		Return GetList("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID),"[EmployeeID],[Index]")
	
	End Function

	public Shared Function GetDictionaryByEmployeeID(ByVal strEmployeeID As String) As Dictionary (Of String, clsGXEmployeeRL1Numbers)
		
		' No ORDER BY is given, so the dictionary is filled in whatever order the database
		' returns.
		Return GetDictionary("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID),"")
	
	End Function

	Public Shared Function DeleteByEmployeeID(ByVal strEmployeeID As String) As Integer
	
		' Goes through DeleteWhere, so rows are deleted one by one by key rather than in a single
		' statement.
		Return DeleteWhere("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
	
	End function
#End Region

End Class
