' Reads and writes rows of the CashFlow table by building SQL text and running it through
' glbConnections.Connection. Every read starts in GetSelectString, which lists the seventeen
' columns in the fixed order that MapToObject reads by position. GetDataReader or GetDataSet then
' runs that query, and the list, dictionary and hashtable methods loop over the reader and map
' each row into a clsGXCashFlow. Insert fills in missing RowID and CashFlowID values first. Update
' and the delete methods match rows on CashFlowID only, through GetPkWhereClause or DeleteByKey.
' Bulk deletes first load the matching rows and then remove them one at a time.
Imports System.Data.SqlClient

Namespace AEDB
Friend Class prvGXCashFlow

    ' //*************************************************************************************
    ' // Insert
    ' //*************************************************************************************
	Public Overloads Shared Function Insert(ByRef obj as clsGXCashFlow) As Integer

		Dim intReturnValue As Integer
		Dim strSQL as String

		' // Populate the PK value if it wasn't provided by the 
		' // developer before we execute the insert
		If obj.RowID = String.Empty Then
			' GetGuid comes from the shared connection. Because obj is passed ByRef, the caller's
			' object holds the generated RowID and CashFlowID after the call, and QuickInsert
			' returns that same object.
			obj.RowID = glbConnections.Connection.GetGuid()
		End If
		If obj.CashFlowID = String.Empty Then
			obj.CashFlowID = glbConnections.Connection.GetGuid()
		End If
         
		' The column list and the VALUES list must stay in the same order. The two foreign keys
		' are formatted with DbStringFK, and every other value, including the twelve month
		' amounts, with DbString.
		strSQL = "INSERT INTO [CashFlow] ("
		strSQL = strSQL & "[RowID],"
		strSQL = strSQL & "[CashFlowID],"
		strSQL = strSQL & "[FiscalYearID],"
		strSQL = strSQL & "[AccountID],"
		strSQL = strSQL & "[Section],"
		strSQL = strSQL & "[Jan],"
		strSQL = strSQL & "[Feb],"
		strSQL = strSQL & "[Mar],"
		strSQL = strSQL & "[Apr],"
		strSQL = strSQL & "[May],"
		strSQL = strSQL & "[Jun],"
		strSQL = strSQL & "[Jul],"
		strSQL = strSQL & "[Aug],"
		strSQL = strSQL & "[Sep],"
		strSQL = strSQL & "[Oct],"
		strSQL = strSQL & "[Nov],"
		strSQL = strSQL & "[Dec]) VALUES ("
		strSQL = strSQL & DbString(obj.RowID) & ","
		strSQL = strSQL & DbString(obj.CashFlowID) & ","
		strSQL = strSQL & DbStringFK(obj.FiscalYearID) & ","
		strSQL = strSQL & DbStringFK(obj.AccountID) & ","
		strSQL = strSQL & DbString(obj.Section) & ","
		strSQL = strSQL & DbString(obj.Jan) & ","
		strSQL = strSQL & DbString(obj.Feb) & ","
		strSQL = strSQL & DbString(obj.Mar) & ","
		strSQL = strSQL & DbString(obj.Apr) & ","
		strSQL = strSQL & DbString(obj.May) & ","
		strSQL = strSQL & DbString(obj.Jun) & ","
		strSQL = strSQL & DbString(obj.Jul) & ","
		strSQL = strSQL & DbString(obj.Aug) & ","
		strSQL = strSQL & DbString(obj.Sep) & ","
		strSQL = strSQL & DbString(obj.Oct) & ","
		strSQL = strSQL & DbString(obj.Nov) & ","
		strSQL = strSQL & DbString(obj.Dec) & ");"
		 
		' Returns whatever Execute reports, and QuickInsert treats any value above zero as
		' success.
		intReturnValue = glbConnections.Connection.Execute(strSQL)
		Return intReturnValue

	End Function

    ' //*************************************************************************************
    ' // Update
    ' //*************************************************************************************
	Public Overloads Shared Function Update(ByRef obj as clsGXCashFlow) As Integer

		Dim intReturnValue As Integer
		Dim strSQL as String
		Dim strWhere As String

		' RowID and CashFlowID are left out of the SET list, so an update never changes either
		' key, and the target row is found by CashFlowID alone.
		strSQL = "UPDATE [CashFlow] SET "
		strSQL = strSQL & "[FiscalYearID] = " & DbStringFK(obj.FiscalYearID) & ","
		strSQL = strSQL & "[AccountID] = " & DbStringFK(obj.AccountID) & ","
		strSQL = strSQL & "[Section] = " & DbString(obj.Section) & ","
		strSQL = strSQL & "[Jan] = " & DbString(obj.Jan) & ","
		strSQL = strSQL & "[Feb] = " & DbString(obj.Feb) & ","
		strSQL = strSQL & "[Mar] = " & DbString(obj.Mar) & ","
		strSQL = strSQL & "[Apr] = " & DbString(obj.Apr) & ","
		strSQL = strSQL & "[May] = " & DbString(obj.May) & ","
		strSQL = strSQL & "[Jun] = " & DbString(obj.Jun) & ","
		strSQL = strSQL & "[Jul] = " & DbString(obj.Jul) & ","
		strSQL = strSQL & "[Aug] = " & DbString(obj.Aug) & ","
		strSQL = strSQL & "[Sep] = " & DbString(obj.Sep) & ","
		strSQL = strSQL & "[Oct] = " & DbString(obj.Oct) & ","
		strSQL = strSQL & "[Nov] = " & DbString(obj.Nov) & ","
		strSQL = strSQL & "[Dec] = " & DbString(obj.Dec)
		' GetPkWhereClause starts with its own space and WHERE keyword, so it can be appended
		' straight after the last SET value with no separator.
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

		' Builds the normal query, then cuts off its first seven characters, which are exactly
		' "SELECT ", and puts a TOP prefix in their place, so the result reads SELECT TOP(n)
		' [RowID], ... with n formatted by DbString. The two-argument overload must keep starting
		' with "SELECT " for this cut to land correctly.
		strSQL = GetSelectString(strWhere, strOrderBy) 
		strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)
		Return strSQL

	End Function

	Private Overloads Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String

		Dim strSQL as String
		 
		strSQL = "SELECT " 
		' This column order fixes the ordinals 0 to 16 that MapToObject reads, so adding or moving
		' a column means changing both places.
		strSQL = strSQL & "[RowID], [CashFlowID], [FiscalYearID], [AccountID], [Section], [Jan], [Feb], [Mar], [Apr], [May], [Jun], [Jul], [Aug], [Sep], [Oct], [Nov], [Dec] "
		strSQL = strSQL & "FROM [CashFlow]" 

		' Len returns 0 for both Nothing and an empty string, so either one gives a query over the
		' whole table. The condition is inserted exactly as given and must not include the WHERE
		' keyword.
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
	Public Overloads Shared Function Exists(strCashFlowID As String) As Boolean

		Dim strWhere As String = String.Empty

		 
		' Unlike GetByKey, there is no early return for an empty ID, so the count query always
		' runs.
		strWhere = "[CashFlowID] = " & DbString(strCashFlowID)
		Return (Count(strWhere) > 0)  

	End Function

    ' //*************************************************************************************
    ' // Returns number of records for optional WHERE clause
    ' //*************************************************************************************
	Public Overloads Shared Function Count(strWhere As String) As Integer

		' Passes the table name and the bare condition to the connection's Count; CountAll passes
		' an empty string here.
		Return glbConnections.Connection.Count("[CashFlow]", strWhere)

	End Function

    ' //*************************************************************************************
    ' // Returns WHERE clause for UPDATE, DELETE, and SELECT by PK
    ' //*************************************************************************************
	Private Overloads Shared Function GetPkWhereClause(ByRef obj as clsGXCashFlow) As String

		Dim strWhere As String
		
		' The leading space lets Update append this clause directly to its SET list.
		strWhere = " WHERE "
		strWhere = strWhere & "[CashFlowID] = " & DbString(obj.CashFlowID)
			 
		Return strWhere

	End Function
    ' //*************************************************************************************
    ' // GetDataReader
    ' //*************************************************************************************
	Public Overloads Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader

		Dim strSQL as String

		strSQL = GetSelectString(strWhere, strOrderBy)
		' The caller owns the returned reader and must close it, and each reading method in this
		' class closes it after its loop.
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
		' Loads the whole result set at once, so there is no reader for the caller to close.
		Return glbConnections.Connection.GetDataset(strSQL)

	End Function

    ' //*************************************************************************************
    ' // Map to object
    ' //*************************************************************************************
	Protected Overloads Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCashFlow

		Dim obj as New clsGXCashFlow()

		' Values are read by column position, not by name. The TOP variant of GetSelectString
		' keeps the same order because it only swaps the SELECT prefix.
		With rdr
			.MapValue(obj.RowID, 0)
			.MapValue(obj.CashFlowID, 1)
			.MapValue(obj.FiscalYearID, 2)
			.MapValue(obj.AccountID, 3)
			.MapValue(obj.Section, 4)
			.MapValue(obj.Jan, 5)
			.MapValue(obj.Feb, 6)
			.MapValue(obj.Mar, 7)
			.MapValue(obj.Apr, 8)
			.MapValue(obj.May, 9)
			.MapValue(obj.Jun, 10)
			.MapValue(obj.Jul, 11)
			.MapValue(obj.Aug, 12)
			.MapValue(obj.Sep, 13)
			.MapValue(obj.Oct, 14)
			.MapValue(obj.Nov, 15)
			.MapValue(obj.Dec, 16)
		End With

		Return obj

	End Function

    ' //*************************************************************************************
    ' // QuickInsert
    ' //*************************************************************************************
	Public Shared Function QuickInsert(ByRef obj As clsGXCashFlow) As clsGXCashFlow

		' A failed validation and an insert that reports zero rows both return Nothing, so the
		' caller cannot tell the two cases apart.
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
		Dim obj As clsGXCashFlow

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		' The Finally block closes the reader even when Hashtable.Add throws, which happens when
		' two rows produce the same GetListKey.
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
		Dim obj As clsGXCashFlow

		' Maps rows the same way as GetList but returns an untyped ArrayList, so callers must cast
		' each item.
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
	Public Overloads Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXCashFlow)

		Dim list As New List(Of clsGXCashFlow)
		Dim obj As clsGXCashFlow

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
	Public Overloads Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXCashFlow)

		Dim list As New List(Of clsGXCashFlow)
		Dim obj As clsGXCashFlow

		' TOP limits the row count inside the query, so at most intRows objects ever reach this
		' loop.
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
	Public Overloads Shared Function GetListAll() As List(Of clsGXCashFlow)
		' Empty strings skip both WHERE and ORDER BY, so this returns every row in whatever order
		' the database gives.
		Return GetList("","")
	End Function

    ' //*************************************************************************************
    ' // GetDictionary
    ' //*************************************************************************************
	Public Overloads Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXCashFlow)

		Dim dctData As New Dictionary(Of String, clsGXCashFlow)
		Dim obj As clsGXCashFlow

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		' Dictionary.Add throws on a duplicate GetListKey, and the Finally block still closes the
		' reader in that case.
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
	Public Overloads Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXCashFlow)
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
	Public Overloads Shared Function GetByKey(strCashFlowID As String) As clsGXCashFlow

		Dim obj As clsGXCashFlow = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty
		 
		' An empty ID returns Nothing without sending any query.
		If strCashFlowID = String.Empty Then
			Return Nothing
		End If

		strWhere = "[CashFlowID] = " & DbString(strCashFlowID)
		rdr = GetDataReader(strWhere, "")
		' Each matching row overwrites obj, so the last row read is the one returned; with no
		' match, obj stays Nothing.
		Do While rdr.Read
				obj = MapToObject(rdr)
		Loop
		rdr.Close()

		Return obj

	End Function
      
    ' //*************************************************************************************
    ' // GetByRowID
    ' //*************************************************************************************
	Public Overloads Shared Function GetByRowID(strRowID As String) As clsGXCashFlow

		Dim obj As clsGXCashFlow = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		' There is no empty-string check here, so an empty RowID is sent to the database as given.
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
	Private Shared Function DeleteByKey(strCashFlowID As String) As Integer

		Dim intReturnValue As Integer
		 
		Dim strSQL As String
		strSQL = "DELETE FROM [CashFlow] WHERE "
		' Deletes by CashFlowID alone and returns the count reported by Execute.
		strSQL = strSQL & "[CashFlowID] = " & DbString(strCashFlowID)
		intReturnValue = glbConnections.Connection.Execute(strSQL)
		Return intReturnValue
        
	End Function

    ' //*************************************************************************************
    ' // Delete
    ' //*************************************************************************************
	Public Shared Function Delete(ByRef obj As clsGXCashFlow) As Integer
		' Only CashFlowID is used, so the other fields of obj do not affect which row is deleted.
		Return DeleteByKey(obj.CashFlowID)
	End Function

    ' //*************************************************************************************
    ' // DeleteWhere
    ' //*************************************************************************************
	Public Shared Function DeleteWhere(strWhere As String) As Integer

		Dim intRecordsAffected As Integer
		Dim obj As clsGXCashFlow
		' Loads every matching row first, then sends one DELETE per row and adds up the counts;
		' for example, three matches that each report 1 give 3. An empty strWhere matches the
		' whole table, which is how DeleteAll works.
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
		 
		' Formats the ID with DbStringFK, the same formatter Insert and Update use for this
		' column.
		Return glbConnections.Connection.Count("[CashFlow]", "[FiscalYearID] = " & DbStringFK(strFiscalYearID))

	End Function

    ' //*************************************************************************************
    ' // GetListByFiscalYearID
    ' //*************************************************************************************
	Public Overloads Shared Function GetListByFiscalYearID(strFiscalYearID As String) As List(Of clsGXCashFlow)
		 
		Return GetList("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")

	End Function

    ' //*************************************************************************************
    ' // GetDictionaryByFiscalYearID
    ' //*************************************************************************************
	Public Overloads Shared Function GetDictionaryByFiscalYearID(strFiscalYearID As String) As Dictionary (Of String, clsGXCashFlow)
		 
		Return GetDictionary("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")

	End Function

    ' //*************************************************************************************
    ' // DeleteByFiscalYearID
    ' //*************************************************************************************
	Public Overloads Shared Function DeleteByFiscalYearID(strFiscalYearID As String) As Integer
		 
		Return DeleteWhere("[FiscalYearID] = " & DbStringFK(strFiscalYearID))

    End Function

    ' //*************************************************************************************
    ' // AccountID - FK to Account.AccountID table
    ' //*************************************************************************************
	Public Overloads Shared Function CountByAccountID(strAccountID As String) As Integer
		 
		Return glbConnections.Connection.Count("[CashFlow]", "[AccountID] = " & DbStringFK(strAccountID))

	End Function

    ' //*************************************************************************************
    ' // GetListByAccountID
    ' //*************************************************************************************
	Public Overloads Shared Function GetListByAccountID(strAccountID As String) As List(Of clsGXCashFlow)
		 
		Return GetList("[AccountID] = " & DbStringFK(strAccountID), "")

	End Function

    ' //*************************************************************************************
    ' // GetDictionaryByAccountID
    ' //*************************************************************************************
	Public Overloads Shared Function GetDictionaryByAccountID(strAccountID As String) As Dictionary (Of String, clsGXCashFlow)
		 
		Return GetDictionary("[AccountID] = " & DbStringFK(strAccountID), "")

	End Function

    ' //*************************************************************************************
    ' // DeleteByAccountID
    ' //*************************************************************************************
	Public Overloads Shared Function DeleteByAccountID(strAccountID As String) As Integer
		 
		Return DeleteWhere("[AccountID] = " & DbStringFK(strAccountID))

    End Function
    ' //*************************************************************************************
    ' // GetByFiscalYearIDAccountIDSection
    ' //*************************************************************************************
	Public Overloads Shared Function GetByFiscalYearIDAccountIDSection(strFiscalYearID As String, strAccountID As String, strSection As String) As clsGXCashFlow
		 
		Dim obj As clsGXCashFlow = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty
		 
		' All three values are formatted with DbString and joined with AND. If several rows match,
		' the last one read is returned, and no match gives Nothing.
		strWhere = "[FiscalYearID] = " & DbString(strFiscalYearID) & " AND "
		strWhere = strWhere & "[AccountID] = " & DbString(strAccountID) & " AND "
		strWhere = strWhere & "[Section] = " & DbString(strSection)
			
		rdr = GetDataReader(strWhere, "")
		Do While rdr.Read 
			obj = MapToObject(rdr)
		Loop
		rdr.Close()

		Return obj
		 
	End Function
		
	Public Shared Function GetByFiscalId(ByVal strYearId As String) As List(Of clsGXCashFlow)
        ' Uses the same filter as GetListByFiscalYearID, but sorts the results by Section.
        Dim strSQL As String = "[FiscalYearId] = " & DbStringFK(strYearId)
        Return GetList(strSQL, "[Section]")
    End Function
End Class
End Namespace
