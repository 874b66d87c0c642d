'************************************************************************************************************************
'* prvGXEmployeeBenefits
'* prv methods for the table "EmployeeBenefits"
'************************************************************************************************************************
Friend Class prvGXEmployeeBenefits

#Region "INSERT"

	''' <summary>
	''' Only RowID is generated when empty; EmployeeID and BenefitID are not filled in. Together
	''' those two form the key that Update, GetByKey and Delete use, so the caller must set both.
	''' obj is ByRef, so the caller sees the generated RowID.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXEmployeeBenefits) As Integer
	
		'set the primary key before writing
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
		
		' Both link columns are formatted with DbStringFK, and RowID and Amount with DbString. The
		' column list and the value list must stay in the same order.
		Dim strSQL As String
		strSQL = "INSERT INTO [EmployeeBenefits] ("
		strSQL &= "[RowID],"
		strSQL &= "[EmployeeID],"
		strSQL &= "[BenefitID],"
		strSQL &= "[Amount]) VALUES ("
		strSQL &= DbString(obj.RowID) & ","
		strSQL &= DbStringFK(obj.EmployeeID) & ","
		strSQL &= DbStringFK(obj.BenefitID) & ","
		strSQL &= DbString(obj.Amount) & ");"
		Return glbConnections.Connection.Execute(strSQL)
		
	End Function

#End Region

#Region "UPDATE"

	''' <summary>
	''' Only Amount is rewritten. The row is found by the EmployeeID and BenefitID pair, so changing
	''' either value on the object makes the update target a different pair rather than moving the
	''' row.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXEmployeeBenefits) As Integer
  
		Dim strSQL As String
		strSQL = "UPDATE [EmployeeBenefits] SET "
		strSQL &= "[Amount] = " & DbString(obj.Amount)
		strSQL &= GetPkWhereClause(obj)
		Return glbConnections.Connection.Execute(strSQL)
		
	End Function

#End Region

#Region "GET STRING"

	''' <summary>
	''' Uses the same prefix swap as the Deductions class: "SELECT " is 7 characters, so
	''' Substring(7) starts at "[RowID]," and a TOP clause with DbString(intRows) is put in front.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
		Dim strSQL As String
		strSQL = GetSelectString(strWhere, strOrderBy)
		strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)
		Return strSQL
	End Function
	
	''' <summary>
	''' The column order here fixes the ordinals used in MapToObject (RowID is 0 through Amount at
	''' 3), so the two must be changed together.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
		Dim strSQL As String
		strSQL = "SELECT "
		strSQL &= "[RowID], "
		strSQL &= "[EmployeeID], "
		strSQL &= "[BenefitID], "
		strSQL &= "[Amount] "
		strSQL &= "FROM [EmployeeBenefits]"
		If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
		If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy
		Return strSQL		
	End Function

#End Region

#Region "EXISTS"

	''' <summary>
	''' True when at least one row has this employee and benefit pair. Both IDs are formatted with
	''' DbString here, while the index methods use DbStringFK.
	''' </summary>
	Public Shared Function Exists(ByVal strEmployeeID As String, ByVal strBenefitID As String) As Boolean
		Dim strError As String = String.Empty
		Return (Count("[EmployeeID] = " & DbString(strEmployeeID) & " AND " & "[BenefitID] = " & DbString(strBenefitID)) > 0)
	End Function

  
  	''' <summary>
  	''' True only when exactly one row has the RowID; zero matches and several matches both give
  	''' False.
  	''' </summary>
  	Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
			Return (glbConnections.Connection.Count("[EmployeeBenefits]", "[RowID] = " & DbStringFK(strRowID)) = 1)
		End Function

  
#End Region

#Region "COUNT"

	Public Shared Function Count(ByVal strWhere As String) As Integer
		Return glbConnections.Connection.Count("[EmployeeBenefits]", strWhere)
	End Function

#End Region

#Region "PK WHERE"

	''' <summary>
	''' Matches on both key columns joined by AND, with a leading space so it can be appended after
	''' the SET list.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXEmployeeBenefits) As String
		Dim strWhere As String = " WHERE "
		strWhere &= "[EmployeeID] = " & DbString(obj.EmployeeID) & " AND "
		strWhere &= "[BenefitID] = " & DbString(obj.BenefitID)
		Return strWhere
	End Function

#End Region

#Region "DATA READER"

	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function

	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function

#End Region

#Region "DATA SET"

	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function

#End Region

#Region "MAP TO OBJECT"

	''' <summary>
	''' Ordinals 0 to 3 follow the SELECT column order, and the reader must already be positioned on
	''' a row.
	''' </summary>
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEmployeeBenefits
		Dim obj As clsGXEmployeeBenefits = New clsGXEmployeeBenefits
		With obj
			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.EmployeeID, 1)
			rdr.MapValue(.BenefitID, 2)
			rdr.MapValue(.Amount, 3)
		End With
		Return obj
	End Function

#End Region

#Region "GET HASHTABLE"

	''' <summary>
	''' A repeated GetListKey makes Hashtable.Add throw; the Finally still closes the reader.
	''' </summary>
	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
		Dim hshData As New Hashtable
		Dim obj As clsGXEmployeeBenefits
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read()
				obj = prvGXEmployeeBenefits.MapToObject(rdr)
				hshData.Add(obj.GetListKey, obj)
			Loop
		Finally
			rdr.Close()
		End Try
		Return hshData
	End Function

#End Region

#Region "GET ARRAYLIST"

	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
		Dim arr As New ArrayList
		Dim obj As clsGXEmployeeBenefits
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			obj = prvGXEmployeeBenefits.MapToObject(rdr)
			arr.Add(obj)
		Loop
		rdr.Close()
		Return arr
	End Function

#End Region

#Region "GET LIST"

	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEmployeeBenefits)
		Dim list As New List(Of clsGXEmployeeBenefits)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			list.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		Return list
	End Function

	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXEmployeeBenefits)
		Dim list As New List(Of clsGXEmployeeBenefits)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read()
			list.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		Return list
	End Function


	''' <summary>
	''' No sort order is given, so rows come back in whatever order the database returns them.
	''' </summary>
	Public Shared Function GetListAll() As List(Of clsGXEmployeeBenefits)
		Return GetList("", "")
	End Function

#End Region

#Region "GET DICTIONARY"

	''' <summary>
	''' Dictionary.Add throws on a repeated GetListKey, and the reader is closed either way.
	''' </summary>
	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEmployeeBenefits)
		Dim hsh As New Dictionary(Of String, clsGXEmployeeBenefits)
		Dim obj As clsGXEmployeeBenefits
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read()
				obj = MapToObject(rdr)
				hsh.Add(obj.GetListKey(), obj)
			Loop
		Finally
			rdr.Close()
		End Try
		Return hsh
	End Function
	
	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEmployeeBenefits)
		Return GetDictionary("","")
	End Function


#End Region

#Region "COUNT ALL"

	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function

#End Region

#Region "OBJ BY KEY"

	
	''' <summary>
	''' If either ID is empty, returns Nothing without a query. Otherwise returns Nothing when no
	''' row matches, or the last row read when several do.
	''' </summary>
	Public Shared Function GetByKey(ByVal strEmployeeID As String, ByVal strBenefitID As String) As clsGXEmployeeBenefits
		If strEmployeeID = String.Empty Then Return Nothing
		If strBenefitID = String.Empty Then Return Nothing
		Dim strError As String
		strError = String.Empty
		Dim obj As clsGXEmployeeBenefits = Nothing
		Dim rdr As clsDbReader = GetDataReader("[EmployeeID] = " & DbString(strEmployeeID) & " AND " & "[BenefitID] = " & DbString(strBenefitID), "")
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function

  
  	''' <summary>
  	''' There is no empty-string guard here; the result is Nothing when the RowID is not found.
  	''' </summary>
  	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEmployeeBenefits
			Dim strError As String
			strError = String.Empty
			Dim obj As clsGXEmployeeBenefits = Nothing
			Dim rdr As clsDbReader = GetDataReader("[RowID] = " & DbString(strRowID), "")
			Do While rdr.Read()
				obj = MapToObject(rdr)
			Loop
			rdr.Close()
			Return obj
		End Function

  
#End Region

#Region "DELETE BY KEY"

	''' <summary>
	''' Deletes every row with this employee and benefit pair.
	''' </summary>
	Private Shared Function DeleteByKey(ByVal strEmployeeID As String, ByVal strBenefitID As String) As Integer
		Dim strSQL As String
		strSQL = "DELETE FROM [EmployeeBenefits] WHERE "
		strSQL &= "[EmployeeID] = " & DbString(strEmployeeID) & " AND "
		strSQL &= "[BenefitID] = " & DbString(strBenefitID)
		Return glbConnections.Connection.Execute(strSQL)
	End Function

#End Region

#Region "DELETE"

	Public Shared Function Delete(ByRef obj As clsGXEmployeeBenefits) As Integer
		Return DeleteByKey(obj.EmployeeID, obj.BenefitID)
	End Function

	''' <summary>
	''' Reads the matching rows first, then deletes each by its key pair and sums the results. An
	''' empty strWhere removes every row, which is what DeleteAll relies on.
	''' </summary>
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
		Dim intRV As Integer
		For Each obj As clsGXEmployeeBenefits In GetList(strWhere, "")
			intRV += Delete(obj)
		Next
		Return intRV
	End Function


	Public Shared Function DeleteAll() As Integer
		Return DeleteWhere("")
	End Function

#End Region

#Region "INDEXES"


	''' <summary>
	''' The EmployeeID and BenefitID groups each provide a count, an unsorted list, a dictionary
	''' keyed by GetListKey and a row-by-row delete, all formatting the ID with DbStringFK.
	''' </summary>
	Public Shared Function CountByEmployeeID(ByVal strEmployeeID As String) As Integer
		Return glbConnections.Connection.Count("[EmployeeBenefits]", "[EmployeeID] = " & DbStringFK(strEmployeeID))
	End Function

	Public Shared Function GetListByEmployeeID(ByVal strEmployeeID As String) As List(Of clsGXEmployeeBenefits)
		Return GetList("[EmployeeID] = " & DbStringFK(strEmployeeID), "")
	End Function

	Public Shared Function GetDictionaryByEmployeeID(ByVal strEmployeeID As String) As Dictionary(Of String, clsGXEmployeeBenefits)
		Return GetDictionary("[EmployeeID] = " & DbStringFK(strEmployeeID), "")
	End Function

	Public Shared Function DeleteByEmployeeID(ByVal strEmployeeID As String) As Integer
		Return DeleteWhere("[EmployeeID] = " & DbStringFK(strEmployeeID))
	End Function

	Public Shared Function CountByBenefitID(ByVal strBenefitID As String) As Integer
		Return glbConnections.Connection.Count("[EmployeeBenefits]", "[BenefitID] = " & DbStringFK(strBenefitID))
	End Function

	Public Shared Function GetListByBenefitID(ByVal strBenefitID As String) As List(Of clsGXEmployeeBenefits)
		Return GetList("[BenefitID] = " & DbStringFK(strBenefitID), "")
	End Function

	Public Shared Function GetDictionaryByBenefitID(ByVal strBenefitID As String) As Dictionary(Of String, clsGXEmployeeBenefits)
		Return GetDictionary("[BenefitID] = " & DbStringFK(strBenefitID), "")
	End Function

	Public Shared Function DeleteByBenefitID(ByVal strBenefitID As String) As Integer
		Return DeleteWhere("[BenefitID] = " & DbStringFK(strBenefitID))
	End Function

#End Region

End Class
