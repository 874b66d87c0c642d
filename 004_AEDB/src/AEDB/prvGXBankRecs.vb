' Reads and writes rows of the BankRecs table as clsGXBankRecs objects by building SQL text and
' passing it to glbConnections.Connection. Queries that return rows use the column list in
' GetSelectString. MapToObject reads those columns back by position, so the two must stay in step.
' Update finds its row by BankRecID through GetPkWhereClause. DeleteWhere and its callers load the
' matching rows with GetList before deleting them one at a time. The BankAccountID helpers filter
' on that link column.
Imports System.Collections.Generic
Imports System.Data
Namespace AEDB
Friend Class prvGXBankRecs
	''' <summary>
	''' Assigns a connection-generated GUID to RowID and BankRecID when either is empty, then issues
	''' one INSERT and returns Execute's result. Generated IDs remain on obj for the caller.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXBankRecs) As Integer
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If
		If obj.BankRecID = String.Empty Then
			obj.BankRecID = glbConnections.Connection.GetGuid()
		End If
		' The column names and the VALUES entries are matched by position, so any change must be
		' made to both lists together.
		Dim sSQL As String = "INSERT INTO [BankRecs] ("
		sSQL = sSQL & "[RowID],"
		sSQL = sSQL & "[BankRecID],"
		sSQL = sSQL & "[BankAccountID],"
		sSQL = sSQL & "[BankDate],"
		sSQL = sSQL & "[BankBalance],"
		sSQL = sSQL & "[AccountBalance],"
		sSQL = sSQL & "[Deposits],"
		sSQL = sSQL & "[Withdrawals]) VALUES ("
		sSQL = sSQL & utlData.DbString(obj.RowID) & ","
		sSQL = sSQL & utlData.DbString(obj.BankRecID) & ","
		sSQL = sSQL & utlData.DbStringFK(obj.BankAccountID) & ","
		sSQL = sSQL & utlData.DbString(obj.BankDate) & ","
		sSQL = sSQL & utlData.DbString(obj.BankBalance) & ","
		sSQL = sSQL & utlData.DbString(obj.AccountBalance) & ","
		sSQL = sSQL & utlData.DbString(obj.Deposits) & ","
		sSQL = sSQL & utlData.DbString(obj.Withdrawals) & ");"
		Insert = glbConnections.Connection.Execute(sSQL)
	End Function

	''' <summary>
	''' Sets every column except RowID and BankRecID. The row is found by BankRecID, so the key
	''' cannot be changed here.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXBankRecs) As Integer
		Dim sSQL As String = "UPDATE [BankRecs] SET "
		sSQL = sSQL & "[BankAccountID] = " & utlData.DbStringFK(obj.BankAccountID) & ","
		sSQL = sSQL & "[BankDate] = " & utlData.DbString(obj.BankDate) & ","
		sSQL = sSQL & "[BankBalance] = " & utlData.DbString(obj.BankBalance) & ","
		sSQL = sSQL & "[AccountBalance] = " & utlData.DbString(obj.AccountBalance) & ","
		sSQL = sSQL & "[Deposits] = " & utlData.DbString(obj.Deposits) & ","
		sSQL = sSQL & "[Withdrawals] = " & utlData.DbString(obj.Withdrawals)
		
		' The leading space in GetPkWhereClause lets it follow the last SET value directly.
		sSQL = sSQL & GetPkWhereClause(obj)
		Update = glbConnections.Connection.Execute(sSQL)
	End Function

	''' <summary>
	''' Drops the seven characters of "SELECT " from the plain query and puts "SELECT TOP(" plus
	''' DbString(intRows) plus ") " in front. For example, "SELECT [RowID], ..." becomes a TOP query
	''' over the same columns.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
		Dim sSQL As String
		sSQL = GetSelectString(strWhere, strOrderBy)
		sSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & sSQL.Substring(7)
		Return sSQL
	End Function
	
	''' <summary>
	''' The column order here sets the ordinals 0 to 7 that MapToObject reads. strWhere and
	''' strOrderBy are appended as given and are left out when empty or Nothing.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
		Dim sSQL As String = "SELECT "
		sSQL = sSQL & "[RowID], [BankRecID], [BankAccountID], [BankDate], [BankBalance], [AccountBalance], [Deposits], [Withdrawals] "
		sSQL = sSQL & "FROM [BankRecs]"
		If Len(strWhere) > 0 Then
			sSQL = sSQL & " WHERE " & strWhere
		End If
		If Len(strOrderBy) > 0 Then
			sSQL = sSQL & " ORDER BY " & strOrderBy
		End If
		Return sSQL
	End Function
	
	''' <summary>
	''' Checks existence through a row count instead of loading the row.
	''' </summary>
	Public Shared Function Exists(ByVal strBankRecID As String) As Boolean
		Dim sWhere As String = String.Empty
		sWhere = "[BankRecID] = " & utlData.DbString(strBankRecID)
		Return Count(sWhere) > 0
	End Function

	Public Shared Function Count(ByVal strWhere As String) As Integer
		Return glbConnections.Connection.Count("[BankRecs]", strWhere)
	End Function
	
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXBankRecs) As String
		Dim sSQL As String = " WHERE "
		sSQL = sSQL & "[BankRecID] = " & utlData.DbString(obj.BankRecID)
		Return sSQL
	End Function
	
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function
	
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function
	
	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function
	
	''' <summary>
	''' Fills a new object from ordinals 0 to 7 of the current row, matching the column order in
	''' GetSelectString.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBankRecs
		Dim obj As New clsGXBankRecs
		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.BankRecID, 1)
		rdr.MapValue(obj.BankAccountID, 2)
		rdr.MapValue(obj.BankDate, 3)
		rdr.MapValue(obj.BankBalance, 4)
		rdr.MapValue(obj.AccountBalance, 5)
		rdr.MapValue(obj.Deposits, 6)
		rdr.MapValue(obj.Withdrawals, 7)
		
		Return obj
	End Function

	''' <summary>
	''' Returns Nothing when IsValidForInsertUpdateGen fails, without issuing SQL, or when Insert
	''' does not return a value above zero. Otherwise it returns obj with any generated IDs.
	''' </summary>
	Public Shared Function QuickInsert(ByRef obj As clsGXBankRecs) As clsGXBankRecs
		If Not obj.IsValidForInsertUpdateGen Then
			Return Nothing
		End If
		If Insert(obj) > 0 Then
			Return obj
		End If
		Return Nothing
	End Function

	''' <summary>
	''' Hashtable.Add throws on a duplicate GetListKey, and the Finally still closes the reader.
	''' </summary>
	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecs
		Dim hshTmp As New Hashtable
		rdr = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read()
				obj = MapToObject(rdr)
				hshTmp.Add(obj.GetListKey, obj)
			Loop
		Finally
			rdr.Close()
		End Try
		Return hshTmp
	End Function

	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecs
		Dim arObjects As New ArrayList
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			obj = MapToObject(rdr)
			arObjects.Add(obj)
		Loop
		rdr.Close()
		Return arObjects
	End Function

	''' <summary>
	''' The list keeps the reader's row order, which only strOrderBy controls.
	''' </summary>
	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXBankRecs)
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecs
		Dim arObjects As New List(Of clsGXBankRecs)
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			obj = MapToObject(rdr)
			arObjects.Add(obj)
		Loop
		rdr.Close()
		Return arObjects
	End Function

	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXBankRecs)
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecs
		Dim arObjects As New List(Of clsGXBankRecs)
		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read()
			obj = MapToObject(rdr)
			arObjects.Add(obj)
		Loop
		rdr.Close()
		Return arObjects
	End Function

	Public Shared Function GetListAll() As List(Of clsGXBankRecs)
		Return GetList("", "")
	End Function

	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXBankRecs)
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecs
		Dim dicTmp As New Dictionary(Of String, clsGXBankRecs)
		rdr = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read()
				obj = MapToObject(rdr)
				dicTmp.Add(obj.GetListKey, obj)
			Loop
		Finally
			rdr.Close()
		End Try
		Return dicTmp
	End Function
	
	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBankRecs)
		Return GetDictionary("", "")
	End Function

	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function

	''' <summary>
	''' An empty key returns Nothing without querying. No match leaves the result as Nothing, and
	''' several matches would leave the last row read.
	''' </summary>
	Public Shared Function GetByKey(ByVal strBankRecID As String) As clsGXBankRecs
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecs = Nothing
		Dim sWhere As String = String.Empty
		If strBankRecID = String.Empty Then
			Return Nothing
		End If
		sWhere = "[BankRecID] = " & utlData.DbString(strBankRecID)
		rdr = GetDataReader(sWhere,"")
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function

	''' <summary>
	''' There is no empty-ID check here, so an empty RowID still runs a query.
	''' </summary>
	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXBankRecs
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecs = Nothing
		Dim sWhere As String = String.Empty
		sWhere = "[RowID] = " & utlData.DbString(strRowID)
		rdr = GetDataReader(sWhere,"")
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function
	
	Private Shared Function DeleteByKey(ByVal strBankRecID As String) As Integer
		Dim sSQL As String = "DELETE FROM [BankRecs] WHERE "
		sSQL = sSQL & "[BankRecID] = " & utlData.DbString(strBankRecID)
		DeleteByKey = glbConnections.Connection.Execute(sSQL)
		
	End Function

   	Public Shared Function Delete(ByRef obj As clsGXBankRecs) As Integer
		Delete = DeleteByKey(obj.BankRecID)
	End Function

	''' <summary>
	''' Loads the matching records, then deletes each one by BankRecID and sums the Execute results.
	''' No matches gives 0, and an empty strWhere covers the whole table, which DeleteAll relies on.
	''' Only BankRecs rows are deleted here, not BankRecDetails.
	''' </summary>
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
		Dim obj As clsGXBankRecs
		Dim iCount As Integer
		For Each obj In GetList(strWhere, "")
			iCount = iCount + Delete(obj)
		Next
		Return iCount
	End Function

	Public Shared Function DeleteAll() As Integer
		Return DeleteWhere("")
	End Function

	''' <summary>
	''' The BankAccountID helpers format the ID with DbStringFK, as Insert and Update do for that
	''' column.
	''' </summary>
	Public Shared Function CountByBankAccountID(ByVal strBankAccountID As String) As Integer
		Return glbConnections.Connection.Count("[BankRecs]","[BankAccountID] = " & utlData.DbStringFK(strBankAccountID))
	End Function

	Public Shared Function GetListByBankAccountID(ByVal strBankAccountID As String) As List(Of clsGXBankRecs)
		Return GetList("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID), "")
	End Function

	Public Shared Function GetDictionaryByBankAccountID(ByVal strBankAccountID As String) As Dictionary(Of String, clsGXBankRecs)
		Return GetDictionary("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID), "")
	End Function
	
	Public Shared Function DeleteByBankAccountID(ByVal strBankAccountID As String) As Integer
		Return DeleteWhere("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID))
	End Function
	
	''' <summary>
	''' Returns the account's records ordered by BankDate ascending.
	''' </summary>
	Public Shared Function GetListByBankAccountIDSort(ByVal strBankAccountID As String) As List(Of clsGXBankRecs)
		Return GetList("BankAccountID = " & utlData.DbString(strBankAccountID), "BankDate") ' sort
	End Function
End Class 
End Namespace
