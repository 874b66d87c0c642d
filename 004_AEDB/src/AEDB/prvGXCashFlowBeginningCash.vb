' Reads and writes rows of the CashFlowBeginningCash table, which has four columns, by building
' SQL text and running it through glbConnections.Connection. Every read starts in GetSelectString,
' whose column order matches the positions MapToObject reads. GetDataReader then runs that query,
' and the list, dictionary and single-row methods map each row into a clsGXCashFlowBeginningCash.
' Insert first generates any missing RowID or CashFlowBeginningCashID. Update and the delete
' methods match rows on CashFlowBeginningCashID, and DeleteWhere loads the matching rows before
' deleting them one by one.
Imports System.Data.SqlClient

Namespace AEDB
Friend Class prvGXCashFlowBeginningCash

    ' //*************************************************************************************
    ' // Insert
    ' //*************************************************************************************
	Public Overloads Shared Function Insert(ByRef obj as clsGXCashFlowBeginningCash) As Integer

		Dim intReturnValue As Integer
		Dim strSQL as String

		' // Populate the PK value if it wasn't provided by the 
		' // developer before we execute the insert
		If obj.RowID = String.Empty Then
			' Since obj is ByRef, the caller's object holds the IDs generated from the shared
			' connection once Insert returns, and QuickInsert hands that object back.
			obj.RowID = glbConnections.Connection.GetGuid()
		End If
		If obj.CashFlowBeginningCashID = String.Empty Then
			obj.CashFlowBeginningCashID = glbConnections.Connection.GetGuid()
		End If
         
		strSQL = "INSERT INTO [CashFlowBeginningCash] ("
		strSQL = strSQL & "[RowID],"
		strSQL = strSQL & "[CashFlowBeginningCashID],"
		strSQL = strSQL & "[FiscalYearID],"
		' The column list and the value list must stay in the same order. FiscalYearID goes
		' through DbStringFK, and the IDs and BeginningCash go through DbString.
		strSQL = strSQL & "[BeginningCash]) VALUES ("
		strSQL = strSQL & DbString(obj.RowID) & ","
		strSQL = strSQL & DbString(obj.CashFlowBeginningCashID) & ","
		strSQL = strSQL & DbStringFK(obj.FiscalYearID) & ","
		strSQL = strSQL & DbString(obj.BeginningCash) & ");"
		 
		' Whatever Execute reports is returned unchanged, and QuickInsert counts any value above
		' zero as success.
		intReturnValue = glbConnections.Connection.Execute(strSQL)
		Return intReturnValue

	End Function

    ' //*************************************************************************************
    ' // Update
    ' //*************************************************************************************
	Public Overloads Shared Function Update(ByRef obj as clsGXCashFlowBeginningCash) As Integer

		Dim intReturnValue As Integer
		Dim strSQL as String
		Dim strWhere As String

		' Only FiscalYearID and BeginningCash are written, so neither key ever changes on update.
		strSQL = "UPDATE [CashFlowBeginningCash] SET "
		strSQL = strSQL & "[FiscalYearID] = " & DbStringFK(obj.FiscalYearID) & ","
		strSQL = strSQL & "[BeginningCash] = " & DbString(obj.BeginningCash)
		' The clause begins with a space and WHERE, so it joins the SET list with no separator.
		strWhere = GetPkWhereClause(obj)
		strSQL = strSQL & strWhere

		intReturnValue = glbConnections.Connection.Execute(strSQL)
		Return intReturnValue

    End Function

    ' //*************************************************************************************
    ' // Returns the SELECT query for the table
    ' //*************************************************************************************
	Private Overloads Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String

		Dim strSQL as String

		strSQL = GetSelectString(strWhere, strOrderBy) 
		' Substring(7) drops exactly "SELECT " from the normal query and replaces it with a TOP
		' prefix; for example, the query becomes SELECT TOP(n) [RowID], ... with n formatted by
		' DbString.
		strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)
		Return strSQL

	End Function

	Private Overloads Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String

		Dim strSQL as String
		 
		strSQL = "SELECT " 
		' Positions 0 to 3 in MapToObject follow this order, so the two must change together.
		strSQL = strSQL & "[RowID], [CashFlowBeginningCashID], [FiscalYearID], [BeginningCash] "
		strSQL = strSQL & "FROM [CashFlowBeginningCash]" 

		' Nothing and an empty string both have length 0, so either one gives an unfiltered query.
		' The condition is added exactly as written, without the WHERE keyword.
		If Len(strWhere) > 0 Then
			strSQL = strSQL & " WHERE " & strWhere
		End If

		If Len(strOrderBy) > 0 Then
			strSQL = strSQL & " ORDER BY " & strOrderBy
		End If
		 
		Return strSQL

	End Function

    ' //*************************************************************************************
    ' // Returns true if record exists
    ' //*************************************************************************************
	Public Overloads Shared Function Exists(strCashFlowBeginningCashID As String) As Boolean

		Dim strWhere As String = String.Empty

		 
		' There is no check for an empty ID here, so the count query always runs.
		strWhere = "[CashFlowBeginningCashID] = " & DbString(strCashFlowBeginningCashID)
		Return (Count(strWhere) > 0)  

	End Function

    ' //*************************************************************************************
    ' // Returns number of records for optional WHERE clause
    ' //*************************************************************************************
	Public Overloads Shared Function Count(strWhere As String) As Integer

		' Passes the table name and the bare condition to the connection's Count; CountAll passes
		' an empty string here.
		Return glbConnections.Connection.Count("[CashFlowBeginningCash]", strWhere)

	End Function

    ' //*************************************************************************************
    ' // Returns WHERE clause for UPDATE, DELETE, and SELECT by PK
    ' //*************************************************************************************
	Private Overloads Shared Function GetPkWhereClause(ByRef obj as clsGXCashFlowBeginningCash) As String

		Dim strWhere As String
		
		strWhere = " WHERE "
		strWhere = strWhere & "[CashFlowBeginningCashID] = " & DbString(obj.CashFlowBeginningCashID)
			 
		Return strWhere

	End Function
    ' //*************************************************************************************
    ' // GetDataReader
    ' //*************************************************************************************
	Public Overloads Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader

		Dim strSQL as String

		strSQL = GetSelectString(strWhere, strOrderBy)
		' The caller must close the returned reader, as each list and lookup method in this class
		' does after its loop.
		Return glbConnections.Connection.GetDataReader(strSQL)

	End Function

	Public Overloads Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader

		Dim strSQL as String

		strSQL = GetSelectString(strWhere, strOrderBy, intRows)
		Return glbConnections.Connection.GetDataReader(strSQL)

	End Function

    ' //*************************************************************************************
    ' // GetDataSet
    ' //*************************************************************************************
	Public Overloads Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet

		Dim strSQL as String

		strSQL = GetSelectString(strWhere, strOrderBy)
		' Returns the whole result as a DataSet, so no open reader is left for the caller.
		Return glbConnections.Connection.GetDataset(strSQL)

	End Function

    ' //*************************************************************************************
    ' // Map to object
    ' //*************************************************************************************
	Protected Overloads Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCashFlowBeginningCash

		Dim obj as New clsGXCashFlowBeginningCash()

		' Reads by column position, so this depends on the column order in GetSelectString, and
		' the TOP variant keeps that order.
		With rdr
			.MapValue(obj.RowID, 0)
			.MapValue(obj.CashFlowBeginningCashID, 1)
			.MapValue(obj.FiscalYearID, 2)
			.MapValue(obj.BeginningCash, 3)
		End With

		Return obj

	End Function

    ' //*************************************************************************************
    ' // QuickInsert
    ' //*************************************************************************************
	Public Shared Function QuickInsert(ByRef obj As clsGXCashFlowBeginningCash) As clsGXCashFlowBeginningCash

		' Returns Nothing both when validation fails and when the insert reports no rows;
		' otherwise it returns the same object with its IDs filled in.
		If Not obj.IsValidForInsertUpdateGen() Then
			Return Nothing
		End If

		Dim blnInsertSuccess As Boolean
		blnInsertSuccess = (Insert(obj) > 0)
		If blnInsertSuccess Then
			Return obj
		Else
			Return Nothing
		End If
	
	End Function

    ' //*************************************************************************************
    ' // GetHashTable
    ' //*************************************************************************************
	Public Overloads Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable

		Dim hash As New Hashtable
		Dim obj As clsGXCashFlowBeginningCash

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		' The Finally block closes the reader even if Hashtable.Add throws on a duplicate
		' GetListKey.
		Try
			Do While rdr.Read
				obj = MapToObject(rdr)
				hash.Add(obj.GetListKey, obj)
			Loop
		Finally
			rdr.Close()
		End Try

		Return hash

	End Function

    ' //*************************************************************************************
    ' // GetArrayList
    ' //*************************************************************************************
	Public Overloads Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList

		Dim list As New ArrayList
		Dim obj As clsGXCashFlowBeginningCash

		' Maps rows the same way as GetList but fills an untyped ArrayList.
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
			list.Add(obj)
		Loop
		rdr.Close()

		Return list

	End Function

    ' //*************************************************************************************
    ' // GetList
    ' //*************************************************************************************
	Public Overloads Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXCashFlowBeginningCash)

		Dim list As New List(Of clsGXCashFlowBeginningCash)
		Dim obj As clsGXCashFlowBeginningCash

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
			list.Add(obj)
		Loop
		rdr.Close()

		Return list

	End Function

    ' //*************************************************************************************
    ' // GetTopList
    ' //*************************************************************************************
	Public Overloads Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXCashFlowBeginningCash)

		Dim list As New List(Of clsGXCashFlowBeginningCash)
		Dim obj As clsGXCashFlowBeginningCash

		' The row limit is applied by TOP in the query itself, so this loop sees at most intRows
		' rows.
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read
			obj = MapToObject(rdr)
			list.Add(obj)
		Loop
		rdr.Close()

		Return list

	End Function

    ' //*************************************************************************************
    ' // GetListAll
    ' //*************************************************************************************
	Public Overloads Shared Function GetListAll() As List(Of clsGXCashFlowBeginningCash)
		' Empty strings mean no WHERE and no ORDER BY, so this returns every row in the order the
		' database gives.
		Return GetList("","")
	End Function

    ' //*************************************************************************************
    ' // GetDictionary
    ' //*************************************************************************************
	Public Overloads Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXCashFlowBeginningCash)

		Dim dctData As New Dictionary(Of String, clsGXCashFlowBeginningCash)
		Dim obj As clsGXCashFlowBeginningCash

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		' A duplicate GetListKey makes Dictionary.Add throw, and the Finally block still closes
		' the reader.
		Try
			Do While rdr.Read
				obj = MapToObject(rdr)
				dctData.Add(obj.GetListKey(), obj)
			Loop
		Finally
			rdr.Close()
		End Try

		Return dctData

	End Function

    ' //*************************************************************************************
    ' // GetDictionaryAll
    ' //*************************************************************************************
	Public Overloads Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXCashFlowBeginningCash)
		Return GetDictionary("","")
    End Function

    ' //*************************************************************************************
    ' // CountAll
    ' //*************************************************************************************
	Public Overloads Shared Function CountAll() As Integer
		Return Count("")
	End Function

    ' //*************************************************************************************
    ' // GetByKey
    ' //*************************************************************************************
	Public Overloads Shared Function GetByKey(strCashFlowBeginningCashID As String) As clsGXCashFlowBeginningCash

		Dim obj As clsGXCashFlowBeginningCash = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty
		 
		' An empty ID returns Nothing before any query is sent.
		If strCashFlowBeginningCashID = String.Empty Then
			Return Nothing
		End If

		strWhere = "[CashFlowBeginningCashID] = " & DbString(strCashFlowBeginningCashID)
		rdr = GetDataReader(strWhere, "")
		' The last matching row read wins, and no match leaves obj as Nothing.
		Do While rdr.Read
				obj = MapToObject(rdr)
		Loop
		rdr.Close()

		Return obj

	End Function
	Public Overloads Shared Function GetByFiscalYearID(strFiscalYearID As String) As clsGXCashFlowBeginningCash

		Dim obj As clsGXCashFlowBeginningCash = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		' Returns a single object for the fiscal year: the last row read if several match, or
		' Nothing if none does. The ID is formatted with DbString here, while the other
		' FiscalYearID filters in this class use DbStringFK.
		strWhere = "[FiscalYearID] = " & DbString(strFiscalYearID)
		rdr = GetDataReader(strWhere, "") 
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()

		Return obj

	End Function
      
    ' //*************************************************************************************
    ' // GetByRowID
    ' //*************************************************************************************
	Public Overloads Shared Function GetByRowID(strRowID As String) As clsGXCashFlowBeginningCash

		Dim obj As clsGXCashFlowBeginningCash = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		' There is no empty check here, so an empty RowID is queried exactly as given.
		strWhere = "[RowID] = " & DbString(strRowID)
		rdr = GetDataReader(strWhere, "") 
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()

		Return obj

	End Function
		 
    ' //*************************************************************************************
    ' // DeleteByKey
    ' //*************************************************************************************
	Private Shared Function DeleteByKey(strCashFlowBeginningCashID As String) As Integer

		Dim intReturnValue As Integer
		 
		Dim strSQL As String
		strSQL = "DELETE FROM [CashFlowBeginningCash] WHERE "
		' Deletes by CashFlowBeginningCashID alone and returns the count reported by Execute.
		strSQL = strSQL & "[CashFlowBeginningCashID] = " & DbString(strCashFlowBeginningCashID)
		intReturnValue = glbConnections.Connection.Execute(strSQL)
		Return intReturnValue
        
	End Function

    ' //*************************************************************************************
    ' // Delete
    ' //*************************************************************************************
	Public Shared Function Delete(ByRef obj As clsGXCashFlowBeginningCash) As Integer
		' Only the key field of obj is used.
		Return DeleteByKey(obj.CashFlowBeginningCashID)
	End Function

    ' //*************************************************************************************
    ' // DeleteWhere
    ' //*************************************************************************************
	Public Shared Function DeleteWhere(strWhere As String) As Integer

		Dim intRecordsAffected As Integer
		Dim obj As clsGXCashFlowBeginningCash
		' Loads every matching row first, then deletes each one by its key and adds up the counts;
		' for example, two matches that each report 1 give 2. An empty strWhere targets the whole
		' table, which is what DeleteAll relies on.
		For Each obj In GetList(strWhere, "")
			intRecordsAffected += Delete(obj)
		Next
		Return intRecordsAffected

	End Function

    ' //*************************************************************************************
    ' // DeleteAll
    ' //*************************************************************************************
	Public Overloads Shared Function DeleteAll() As Integer
		Return DeleteWhere("")
	End Function

    ' //*************************************************************************************
    ' // Begin Code for Extensions
    ' //*************************************************************************************
    ' // FiscalYearID - FK to Fiscal_Year.FiscalYearID table
    ' //*************************************************************************************
	Public Overloads Shared Function CountByFiscalYearID(strFiscalYearID As String) As Integer
		 
		' Builds the condition with DbStringFK, the same formatter Insert and Update use for
		' FiscalYearID.
		Return glbConnections.Connection.Count("[CashFlowBeginningCash]", "[FiscalYearID] = " & DbStringFK(strFiscalYearID))

	End Function

    ' //*************************************************************************************
    ' // GetListByFiscalYearID
    ' //*************************************************************************************
	Public Overloads Shared Function GetListByFiscalYearID(strFiscalYearID As String) As List(Of clsGXCashFlowBeginningCash)
		 
		Return GetList("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")

	End Function

    ' //*************************************************************************************
    ' // GetDictionaryByFiscalYearID
    ' //*************************************************************************************
	Public Overloads Shared Function GetDictionaryByFiscalYearID(strFiscalYearID As String) As Dictionary (Of String, clsGXCashFlowBeginningCash)
		 
		Return GetDictionary("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")

	End Function

    ' //*************************************************************************************
    ' // DeleteByFiscalYearID
    ' //*************************************************************************************
	Public Overloads Shared Function DeleteByFiscalYearID(strFiscalYearID As String) As Integer
		 
		' Goes through DeleteWhere, so every row for the fiscal year is loaded first and then
		' deleted one by one.
		Return DeleteWhere("[FiscalYearID] = " & DbStringFK(strFiscalYearID))

    End Function
    
End Class
End Namespace
