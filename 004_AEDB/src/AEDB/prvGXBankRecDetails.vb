' Reads and writes rows of the BankRecDetails table as clsGXBankRecDetails objects by building SQL
' text and passing it to glbConnections.Connection. Queries that return rows go through
' GetSelectString. MapToObject maps that fixed column list back onto an object by column position,
' so the two must change together. Update finds its row by BankRecDetailID through
' GetPkWhereClause. The bulk deletes first load matching rows with GetList and then remove them
' one key at a time through Delete. The BankRecID and TransactionDetailID helpers filter on those
' link columns.
Imports System.Collections.Generic
Imports System.Data
Namespace AEDB
Friend Class prvGXBankRecDetails
	''' <summary>
	''' Assigns a new GUID from the connection to RowID and BankRecDetailID when either is empty,
	''' then builds one INSERT statement and returns what Connection.Execute returns. An ID that is
	''' already set is kept. Generated IDs stay on obj, so the caller can read the new key
	''' afterwards.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXBankRecDetails) As Integer
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If
		If obj.BankRecDetailID = String.Empty Then
			obj.BankRecDetailID = glbConnections.Connection.GetGuid()
		End If
		' The column list and the VALUES list below are paired by position, so a column added,
		' removed or reordered in one must be matched in the other.
		Dim sSQL As String = "INSERT INTO [BankRecDetails] ("
		sSQL = sSQL & "[RowID],"
		sSQL = sSQL & "[BankRecDetailID],"
		sSQL = sSQL & "[BankRecID],"
		sSQL = sSQL & "[TransactionDetailID],"
		sSQL = sSQL & "[TransactionDate],"
		sSQL = sSQL & "[Reference],"
		sSQL = sSQL & "[Description],"
		sSQL = sSQL & "[ItemCleared],"
		sSQL = sSQL & "[Column],"
		sSQL = sSQL & "[Amount]) VALUES ("
		sSQL = sSQL & utlData.DbString(obj.RowID) & ","
		sSQL = sSQL & utlData.DbString(obj.BankRecDetailID) & ","
		' The two link columns are formatted with DbStringFK, while every other value here goes
		' through DbString.
		sSQL = sSQL & utlData.DbStringFK(obj.BankRecID) & ","
		sSQL = sSQL & utlData.DbStringFK(obj.TransactionDetailID) & ","
		sSQL = sSQL & utlData.DbString(obj.TransactionDate) & ","
		sSQL = sSQL & utlData.DbString(obj.Reference) & ","
		sSQL = sSQL & utlData.DbString(obj.Description) & ","
		sSQL = sSQL & utlData.DbString(obj.ItemCleared) & ","
		sSQL = sSQL & utlData.DbString(obj.Column) & ","
		sSQL = sSQL & utlData.DbString(obj.Amount) & ");"
		Insert = glbConnections.Connection.Execute(sSQL)
	End Function

	''' <summary>
	''' Rewrites every column except RowID and BankRecDetailID. The row is located by
	''' BankRecDetailID, so this method cannot change the key itself.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXBankRecDetails) As Integer
		Dim sSQL As String = "UPDATE [BankRecDetails] SET "
		sSQL = sSQL & "[BankRecID] = " & utlData.DbStringFK(obj.BankRecID) & ","
		sSQL = sSQL & "[TransactionDetailID] = " & utlData.DbStringFK(obj.TransactionDetailID) & ","
		sSQL = sSQL & "[TransactionDate] = " & utlData.DbString(obj.TransactionDate) & ","
		sSQL = sSQL & "[Reference] = " & utlData.DbString(obj.Reference) & ","
		sSQL = sSQL & "[Description] = " & utlData.DbString(obj.Description) & ","
		sSQL = sSQL & "[ItemCleared] = " & utlData.DbString(obj.ItemCleared) & ","
		sSQL = sSQL & "[Column] = " & utlData.DbString(obj.Column) & ","
		sSQL = sSQL & "[Amount] = " & utlData.DbString(obj.Amount)
		
		' Amount has no trailing comma because the WHERE clause follows it, and GetPkWhereClause
		' supplies its own leading space.
		sSQL = sSQL & GetPkWhereClause(obj)
		Update = glbConnections.Connection.Execute(sSQL)
	End Function

	''' <summary>
	''' Builds the plain query and replaces its first seven characters, "SELECT ", with "SELECT
	''' TOP(" plus DbString(intRows) plus ") ". For intRows = 5, "SELECT [RowID], ..." becomes a TOP
	''' query over the same columns. This relies on the two-argument overload starting with exactly
	''' "SELECT ".
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
		Dim sSQL As String
		sSQL = GetSelectString(strWhere, strOrderBy)
		sSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & sSQL.Substring(7)
		Return sSQL
	End Function
	
	''' <summary>
	''' The column order here fixes the ordinals MapToObject reads, from RowID at 0 to Amount at 9.
	''' strWhere and strOrderBy are appended exactly as given, and each is left out when empty. Len
	''' returns 0 for Nothing, so Nothing acts as empty.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
		Dim sSQL As String = "SELECT "
		sSQL = sSQL & "[RowID], [BankRecDetailID], [BankRecID], [TransactionDetailID], [TransactionDate], [Reference], [Description], [ItemCleared], [Column], [Amount] "
		sSQL = sSQL & "FROM [BankRecDetails]"
		If Len(strWhere) > 0 Then
			sSQL = sSQL & " WHERE " & strWhere
		End If
		If Len(strOrderBy) > 0 Then
			sSQL = sSQL & " ORDER BY " & strOrderBy
		End If
		Return sSQL
	End Function
	
	''' <summary>
	''' Answers through a row count rather than by reading the row.
	''' </summary>
	Public Shared Function Exists(ByVal strBankRecDetailID As String) As Boolean
		Dim sWhere As String = String.Empty
		sWhere = "[BankRecDetailID] = " & utlData.DbString(strBankRecDetailID)
		Return Count(sWhere) > 0
	End Function

	Public Shared Function Count(ByVal strWhere As String) As Integer
		Return glbConnections.Connection.Count("[BankRecDetails]", strWhere)
	End Function
	
	''' <summary>
	''' Used by Update to locate the row; it matches on BankRecDetailID only, not RowID.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXBankRecDetails) As String
		Dim sSQL As String = " WHERE "
		sSQL = sSQL & "[BankRecDetailID] = " & utlData.DbString(obj.BankRecDetailID)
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
	''' Builds a new object from the reader's current row, reading ordinals 0 to 9 in the order
	''' GetSelectString lists its columns. Reordering either side puts values into the wrong
	''' properties.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBankRecDetails
		Dim obj As New clsGXBankRecDetails
		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.BankRecDetailID, 1)
		rdr.MapValue(obj.BankRecID, 2)
		rdr.MapValue(obj.TransactionDetailID, 3)
		rdr.MapValue(obj.TransactionDate, 4)
		rdr.MapValue(obj.Reference, 5)
		rdr.MapValue(obj.Description, 6)
		rdr.MapValue(obj.ItemCleared, 7)
		rdr.MapValue(obj.Column, 8)
		rdr.MapValue(obj.Amount, 9)
		
		Return obj
	End Function

	''' <summary>
	''' Returns Nothing without touching the database when IsValidForInsertUpdateGen is false, and
	''' also when Insert's result is not above zero. Otherwise it returns the same obj, now carrying
	''' any generated IDs.
	''' </summary>
	Public Shared Function QuickInsert(ByRef obj As clsGXBankRecDetails) As clsGXBankRecDetails
		If Not obj.IsValidForInsertUpdateGen Then
			Return Nothing
		End If
		If Insert(obj) > 0 Then
			Return obj
		End If
		Return Nothing
	End Function

	''' <summary>
	''' Keys each object by GetListKey. Hashtable.Add throws on a duplicate key, and the Finally
	''' still closes the reader in that case.
	''' </summary>
	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecDetails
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

	''' <summary>
	''' Objects are added in the order the reader returns them, so strOrderBy decides the list
	''' order. With an empty strOrderBy, the order is whatever the database gives.
	''' </summary>
	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecDetails
		Dim arObjects As New ArrayList
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			obj = MapToObject(rdr)
			arObjects.Add(obj)
		Loop
		rdr.Close()
		Return arObjects
	End Function

	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXBankRecDetails)
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecDetails
		Dim arObjects As New List(Of clsGXBankRecDetails)
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			obj = MapToObject(rdr)
			arObjects.Add(obj)
		Loop
		rdr.Close()
		Return arObjects
	End Function

	''' <summary>
	''' Works like GetList but is limited to intRows rows through the TOP form of GetSelectString.
	''' </summary>
	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXBankRecDetails)
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecDetails
		Dim arObjects As New List(Of clsGXBankRecDetails)
		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read()
			obj = MapToObject(rdr)
			arObjects.Add(obj)
		Loop
		rdr.Close()
		Return arObjects
	End Function

	Public Shared Function GetListAll() As List(Of clsGXBankRecDetails)
		Return GetList("", "")
	End Function

	''' <summary>
	''' Typed counterpart of GetHashTable: Dictionary.Add throws on a duplicate GetListKey, and the
	''' Finally closes the reader either way.
	''' </summary>
	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXBankRecDetails)
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecDetails
		Dim dicTmp As New Dictionary(Of String, clsGXBankRecDetails)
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
	
	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBankRecDetails)
		Return GetDictionary("", "")
	End Function

	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function

	''' <summary>
	''' An empty key returns Nothing without running a query. When no row matches, the result is
	''' Nothing; if several rows matched, the loop would keep the last one read.
	''' </summary>
	Public Shared Function GetByKey(ByVal strBankRecDetailID As String) As clsGXBankRecDetails
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecDetails = Nothing
		Dim sWhere As String = String.Empty
		If strBankRecDetailID = String.Empty Then
			Return Nothing
		End If
		sWhere = "[BankRecDetailID] = " & utlData.DbString(strBankRecDetailID)
		rdr = GetDataReader(sWhere,"")
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function

	''' <summary>
	''' Unlike GetByKey, there is no empty check here, so an empty RowID is still sent as a query.
	''' </summary>
	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXBankRecDetails
		Dim rdr As clsDbReader
		Dim obj As clsGXBankRecDetails = Nothing
		Dim sWhere As String = String.Empty
		sWhere = "[RowID] = " & utlData.DbString(strRowID)
		rdr = GetDataReader(sWhere,"")
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function
	
	Private Shared Function DeleteByKey(ByVal strBankRecDetailID As String) As Integer
		Dim sSQL As String = "DELETE FROM [BankRecDetails] WHERE "
		sSQL = sSQL & "[BankRecDetailID] = " & utlData.DbString(strBankRecDetailID)
		DeleteByKey = glbConnections.Connection.Execute(sSQL)
		
	End Function

   	Public Shared Function Delete(ByRef obj As clsGXBankRecDetails) As Integer
		Delete = DeleteByKey(obj.BankRecDetailID)
	End Function

	''' <summary>
	''' Loads the matching rows first, then deletes each one by its BankRecDetailID and adds up the
	''' Execute results. No matches gives 0, and an empty strWhere selects the whole table, which is
	''' how DeleteAll works.
	''' </summary>
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
		Dim obj As clsGXBankRecDetails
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
	''' The BankRecID helpers format the ID with DbStringFK, the same way Insert and Update write
	''' that column.
	''' </summary>
	Public Shared Function CountByBankRecID(ByVal strBankRecID As String) As Integer
		Return glbConnections.Connection.Count("[BankRecDetails]","[BankRecID] = " & utlData.DbStringFK(strBankRecID))
	End Function

	Public Shared Function GetListByBankRecID(ByVal strBankRecID As String) As List(Of clsGXBankRecDetails)
		Return GetList("[BankRecID] = " & utlData.DbStringFK(strBankRecID), "")
	End Function

	Public Shared Function GetDictionaryByBankRecID(ByVal strBankRecID As String) As Dictionary(Of String, clsGXBankRecDetails)
		Return GetDictionary("[BankRecID] = " & utlData.DbStringFK(strBankRecID), "")
	End Function
	
	Public Shared Function DeleteByBankRecID(ByVal strBankRecID As String) As Integer
		Return DeleteWhere("[BankRecID] = " & utlData.DbStringFK(strBankRecID))
	End Function

	Public Shared Function CountByTransactionDetailID(ByVal strTransactionDetailID As String) As Integer
		Return glbConnections.Connection.Count("[BankRecDetails]","[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID))
	End Function

	Public Shared Function GetListByTransactionDetailID(ByVal strTransactionDetailID As String) As List(Of clsGXBankRecDetails)
		Return GetList("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID), "")
	End Function

	Public Shared Function GetDictionaryByTransactionDetailID(ByVal strTransactionDetailID As String) As Dictionary(Of String, clsGXBankRecDetails)
		Return GetDictionary("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID), "")
	End Function
	
	Public Shared Function DeleteByTransactionDetailID(ByVal strTransactionDetailID As String) As Integer
		Return DeleteWhere("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID))
	End Function
	
	''' <summary>
	''' Orders by ItemCleared descending, then by TransactionDate ascending within each ItemCleared
	''' value.
	''' </summary>
	Public Shared Function GetListByBankRecIDSort(ByVal strBankRecID As String) As List(Of clsGXBankRecDetails)
		Return GetList("BankRecID = " & utlData.DbString(strBankRecID), "ItemCleared DESC, TransactionDate") ' sort
	End Function
End Class 
End Namespace
