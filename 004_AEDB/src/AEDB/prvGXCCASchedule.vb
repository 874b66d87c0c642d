' Reads and writes rows of the [CCASchedule] table as clsGXCCASchedule objects, building SQL text
' and running it through glbConnections.Connection. Every read funnels through the two-argument
' GetSelectString, whose column order MapToObject reads by ordinal. The list, dictionary,
' hashtable and single-row getters each drain a clsDbReader through MapToObject and then close it.
' Insert fills in RowID and CCAScheduleID when they are empty, and CCAScheduleID is the value that
' Update, Delete and GetByKey later match on.
Namespace AEDB
Friend Class prvGXCCASchedule

	''' <summary>
	''' Writes one new row and returns the affected-row count reported by Connection.Execute. obj is
	''' passed ByRef and its empty keys are filled in place, so after the call the caller's object
	''' holds the RowID and CCAScheduleID that were stored.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXCCASchedule) As Integer
		Dim intRowsAffected As Integer
		Dim strSql As String

		'generate a new Guid if the RowID is empty
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If

		'generate a new Guid if the obj.CCAScheduleID is empty
		If obj.CCAScheduleID = String.Empty Then
			obj.CCAScheduleID = glbConnections.Connection.GetGuid()
		End If


		strSql = "INSERT INTO [CCASchedule] ("
		strSql &= "[RowID],"
		strSql &= "[CCAScheduleID],"
		strSql &= "[ClassNumber],"
		strSql &= "[BookValueAccountID],"
		strSql &= "[AccumulatedDepreciationAccountID]) VALUES ("
		strSql &= utlData.DbString(obj.RowID) & ","
		strSql &= utlData.DbString(obj.CCAScheduleID) & ","
		strSql &= utlData.DbString(obj.ClassNumber) & ","
		' The two account columns go through DbStringFK, while the key and ClassNumber columns use
		' DbString; Update and the foreign-key filters below use the same helper for each column.
		strSql &= utlData.DbStringFK(obj.BookValueAccountID) & ","
		strSql &= utlData.DbStringFK(obj.AccumulatedDepreciationAccountID) & ");"

		intRowsAffected = AEDB.glbConnections.Connection.Execute(strSql)
		Return intRowsAffected
	End Function

	''' <summary>
	''' Rewrites only ClassNumber and the two account IDs; RowID and CCAScheduleID are never changed
	''' here. The row is located by obj.CCAScheduleID, so a result of 0 means no row carries that
	''' key.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXCCASchedule) As Integer
		Dim intRowsAffected As Integer
		Dim strSql As String


		strSql = "UPDATE [CCASchedule] SET "
		strSql &= "[ClassNumber] = " & utlData.DbString(obj.ClassNumber) & ","
		strSql &= "[BookValueAccountID] = " & utlData.DbStringFK(obj.BookValueAccountID) & ","
		strSql &= "[AccumulatedDepreciationAccountID] = " & utlData.DbStringFK(obj.AccumulatedDepreciationAccountID)
		' GetPkWhereClause returns text that starts with a space, which separates it from the last
		' SET value.
		strSql &= GetPkWhereClause(obj)
		intRowsAffected = AEDB.glbConnections.Connection.Execute(strSql)
		Return intRowsAffected

	End Function

	''' <summary>
	''' Builds the row-limited query by taking the full query and replacing its leading "SELECT " (7
	''' characters) with a TOP clause. For intRows = 10, "SELECT [RowID], ..." becomes "SELECT TOP("
	''' plus DbString(10) plus ") [RowID], ...". The 7 must match the "SELECT " literal in the
	''' two-argument overload.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
		Dim strSql As String

		'call the 2 parameter version of GetSelectString(). then insert DbString(intRows) after SELECT
		strSql = GetSelectString(strWhere, strOrderBy)
		strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)
		Return strSql
	End Function

	''' <summary>
	''' Produces the one query used by every reader, dataset and list method. strWhere and
	''' strOrderBy are inserted as SQL without their keywords, and an empty string leaves that
	''' clause out. So ("", "") selects every row with no ordering.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
		Dim strSql As String

		strSql = "SELECT "

		' This column order defines the ordinals 0 to 4 that MapToObject reads, so adding or
		' moving a column means changing both places.
		strSql &= "[RowID], [CCAScheduleID], [ClassNumber], [BookValueAccountID], [AccumulatedDepreciationAccountID] "
		strSql &= "FROM [CCASchedule]"
		If Len(strWhere) > 0 Then
			strSql &= " WHERE " & strWhere
		End If

		If Len(strOrderBy) > 0 Then
			strSql &= " ORDER BY " & strOrderBy
		End If

		Return strSql
	End Function

	''' <summary>
	''' True when at least one row has this CCAScheduleID. The check goes through Count, so no row
	''' is loaded.
	''' </summary>
	Public Shared Function Exists(strCCAScheduleID As String) As Boolean
		Dim strWhere As String = String.Empty

		strWhere = "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID)
		Return Count(strWhere) > 0
	End Function

	''' <summary>
	''' strWhere is a condition without the WHERE keyword; CountAll passes an empty string to count
	''' the whole table.
	''' </summary>
	Public Shared Function Count(strWhere As String) As Integer
		Return AEDB.glbConnections.Connection.Count("[CCASchedule]", strWhere)

	End Function

	Private Shared Function GetPkWhereClause(ByRef obj As clsGXCCASchedule) As String
		Dim strWhere As String = " WHERE "

		strWhere &= "[CCAScheduleID] = " & utlData.DbString(obj.CCAScheduleID)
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
	''' Creates a fresh object for the reader's current row and copies columns by position. It does
	''' not advance the reader, so callers call Read first.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCCASchedule
		Dim obj As New clsGXCCASchedule

		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.CCAScheduleID, 1)
		rdr.MapValue(obj.ClassNumber, 2)
		rdr.MapValue(obj.BookValueAccountID, 3)
		rdr.MapValue(obj.AccumulatedDepreciationAccountID, 4)
		Return obj
	End Function

	''' <summary>
	''' Returns Nothing in two cases: IsValidForInsertUpdateGen rejects the object, or Insert
	''' reports no affected rows. On success it returns the same obj, now carrying any generated
	''' keys.
	''' </summary>
	Public Shared Function QuickInsert(ByRef obj As clsGXCCASchedule) As clsGXCCASchedule
		If Not obj.IsValidForInsertUpdateGen() Then
			Return Nothing
		End If

		If prvGXCCASchedule.Insert(obj) > 0 Then
			Return obj
		End If

		Return Nothing

	End Function

	''' <summary>
	''' Each row is keyed by GetListKey. Hashtable.Add throws when two rows give the same key, so
	''' the filter must yield unique keys.
	''' </summary>
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
		Dim obj As clsGXCCASchedule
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

	''' <summary>
	''' Untyped counterpart of GetList, with the same query and mapping.
	''' </summary>
	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
		Dim obj As clsGXCCASchedule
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

	Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXCCASchedule)
		Dim lst As New List(Of clsGXCCASchedule)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read()
			lst.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return lst
	End Function

	''' <summary>
	''' Same as GetList but capped at intRows rows through the TOP form of GetSelectString. Which
	''' rows survive the cap depends on strOrderBy.
	''' </summary>
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXCCASchedule)
		Dim lst As New List(Of clsGXCCASchedule)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		While rdr.Read()
			lst.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return lst
	End Function

	''' <summary>
	''' All rows, sorted by ClassNumber.
	''' </summary>
	Public Shared Function GetListAll() As List(Of clsGXCCASchedule)
		Return GetList("", "[ClassNumber]")
	End Function

	''' <summary>
	''' Dictionary.Add throws on a duplicate GetListKey, so the same uniqueness rule as GetHashTable
	''' applies.
	''' </summary>
	Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXCCASchedule)
		Dim obj As clsGXCCASchedule
		Dim dict As New Dictionary(Of String, clsGXCCASchedule)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)
		While rdr.Read()
			obj = MapToObject(rdr)
			dict.Add(obj.GetListKey(), obj)
		End While
		rdr.Close()
		Return dict
	End Function

	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXCCASchedule)
		Return GetDictionary("", "[ClassNumber]")
	End Function

	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function


	''' <summary>
	''' An empty ID returns Nothing without querying. Otherwise the loop reads every matching row
	''' and keeps the last one mapped, or Nothing when none match.
	''' </summary>
	Public Shared Function GetByKey(strCCAScheduleID As String) As clsGXCCASchedule
		'returns a single object for the primary key, returns Nothing if no record is found
		Dim objRow As clsGXCCASchedule = Nothing
		Dim rdr As clsDbReader = Nothing
		Dim strWhere As String = String.Empty

		If strCCAScheduleID = String.Empty Then
			Return Nothing
		End If

		strWhere = "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID)

		rdr = GetDataReader(strWhere, "")
		While rdr.Read()
			objRow = MapToObject(rdr)
		End While
		rdr.Close()
		Return objRow
	End Function

	''' <summary>
	''' Unlike GetByKey, there is no empty-string guard, so an empty RowID still runs a query. A
	''' missing row gives Nothing.
	''' </summary>
	Public Shared Function GetByRowID(strRowID As String) As clsGXCCASchedule
		Dim objRow As clsGXCCASchedule = Nothing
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
	''' Kept private; callers go through Delete, which supplies the object's CCAScheduleID.
	''' </summary>
	Private Shared Function DeleteByKey(strCCAScheduleID As String) As Integer
		Dim intRowsAffected As Integer
		Dim strSql As String


		strSql = "DELETE FROM [CCASchedule] WHERE "
		strSql &= "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID)
		intRowsAffected = AEDB.glbConnections.Connection.Execute(strSql)
		Return intRowsAffected
	End Function

	Public Shared Function Delete(ByRef obj As clsGXCCASchedule) As Integer

		Return DeleteByKey(obj.CCAScheduleID)
	End Function

	''' <summary>
	''' Deletes row by row rather than with one DELETE: GetList loads the matches, each is deleted
	''' by its CCAScheduleID, and the per-row counts are summed. An empty strWhere therefore removes
	''' the whole table, which is what DeleteAll relies on.
	''' </summary>
	Public Shared Function DeleteWhere(strWhere As String) As Integer
		Dim intRowsAffected As Integer
		Dim obj As clsGXCCASchedule

		For Each obj In GetList(strWhere, "")
			intRowsAffected += Delete(obj)
		Next
		Return intRowsAffected
	End Function

	Public Shared Function DeleteAll() As Integer
		Return prvGXCCASchedule.DeleteWhere("")
	End Function



	'*************************************************************************
	'   Foreign Key LoadBy methods
	'*************************************************************************
	Public Shared Function CountByBookValueAccountID(strBookValueAccountID As String) As Integer

		' Each foreign-key filter applies DbStringFK to its argument, the same helper Insert and
		' Update use for these columns.
		Return AEDB.glbConnections.Connection.Count("[CCASchedule]", "[BookValueAccountID] = " & utlData.DbStringFK(strBookValueAccountID))
	End Function

	Public Shared Function GetListByBookValueAccountID(strBookValueAccountID As String) As List(Of clsGXCCASchedule)

		' The list variants sort by ClassNumber; the dictionary variants pass no ordering.
		Return prvGXCCASchedule.GetList("[BookValueAccountID] = " & utlData.DbStringFK(strBookValueAccountID), "[ClassNumber]")
	End Function

	Public Shared Function GetDictionaryByBookValueAccountID(strBookValueAccountID As String) As Dictionary(Of String, clsGXCCASchedule)

		Return prvGXCCASchedule.GetDictionary("[BookValueAccountID] = " & utlData.DbStringFK(strBookValueAccountID), "")
	End Function

	Public Shared Function DeleteByBookValueAccountID(strBookValueAccountID As String) As Integer

		Return prvGXCCASchedule.DeleteWhere("[BookValueAccountID] = " & utlData.DbStringFK(strBookValueAccountID))
	End Function

	Public Shared Function CountByAccumulatedDepreciationAccountID(strAccumulatedDepreciationAccountID As String) As Integer

		Return AEDB.glbConnections.Connection.Count("[CCASchedule]", "[AccumulatedDepreciationAccountID] = " & utlData.DbStringFK(strAccumulatedDepreciationAccountID))
	End Function

	Public Shared Function GetListByAccumulatedDepreciationAccountID(strAccumulatedDepreciationAccountID As String) As List(Of clsGXCCASchedule)

		Return prvGXCCASchedule.GetList("[AccumulatedDepreciationAccountID] = " & utlData.DbStringFK(strAccumulatedDepreciationAccountID), "[ClassNumber]")
	End Function

	Public Shared Function GetDictionaryByAccumulatedDepreciationAccountID(strAccumulatedDepreciationAccountID As String) As Dictionary(Of String, clsGXCCASchedule)

		Return prvGXCCASchedule.GetDictionary("[AccumulatedDepreciationAccountID] = " & utlData.DbStringFK(strAccumulatedDepreciationAccountID), "")
	End Function

	Public Shared Function DeleteByAccumulatedDepreciationAccountID(strAccumulatedDepreciationAccountID As String) As Integer

		Return prvGXCCASchedule.DeleteWhere("[AccumulatedDepreciationAccountID] = " & utlData.DbStringFK(strAccumulatedDepreciationAccountID))
	End Function


	'*************************************************************************
	'   Constraint GetBy methods
	'*************************************************************************
	Public Shared Function CountByClassNumberExcludeID(strClassNumber As String, strExcludeCCAScheduleID As String) As Integer
		Dim strWhere As String = String.Empty

		strWhere = "[ClassNumber] = " & utlData.DbString(strClassNumber)
		' When an exclude ID is given, that schedule is left out of the count. For example,
		' ClassNumber "8" with exclude "X" counts rows whose ClassNumber is "8" and whose
		' CCAScheduleID is not "X". With an empty exclude ID, every row with that ClassNumber
		' counts.
		If strExcludeCCAScheduleID.Length > 0 Then
			strWhere &= " AND [CCAScheduleID] <> " & utlData.DbString(strExcludeCCAScheduleID)
		End If

		Return Count(strWhere)
	End Function
	''' <summary>
	''' Accepts any number of class numbers and joins them into one IN list through DbStringList,
	''' sorted by ClassNumber. GetListExcludeClassNumber is the NOT IN counterpart.
	''' </summary>
	Public Shared Function GetListByClassNumber(ParamArray strClassNumbers() As String) As List(Of clsGXCCASchedule)

		Return GetList("[ClassNumber] IN (" & utlData.DbStringList(strClassNumbers) & ")", "[ClassNumber]")
	End Function

	Public Shared Function GetListExcludeClassNumber(ParamArray strClassNumbers() As String) As List(Of clsGXCCASchedule)

		Return GetList("[ClassNumber] NOT IN (" & utlData.DbStringList(strClassNumbers) & ")", "[ClassNumber]")
	End Function

    ''' <summary>
    ''' Returns each distinct ClassNumber in numeric order. SQL Server requires ORDER BY items of a
    ''' SELECT DISTINCT to appear in the select list, so the CONVERT(Float, ...) column is selected
    ''' too. Ordering by it puts "2" before "10", the reverse of text order. Every ClassNumber must
    ''' convert to Float or the query fails, and only column 0 is returned.
    ''' </summary>
    Public Shared Function GetDistinctCCAClassNumbers() As List(Of String)
        Dim query = "SELECT DISTINCT [ClassNumber], CONVERT(Float, [ClassNumber]) " & _
            "FROM [CCASchedule] ORDER BY CONVERT(Float, [ClassNumber])"

        Return AEDB.glbConnections.Connection.GetList(Of String)(query, 0)
    End Function

    ''' <summary>
    ''' If several rows share the ClassNumber, the last one read is returned; when none match, the
    ''' result is Nothing.
    ''' </summary>
    Public Shared Function GetByClassNumber(strClassNumber As String) As clsGXCCASchedule
		Dim objRow As clsGXCCASchedule = Nothing
		Dim rdr As clsDbReader = Nothing
		Dim strWhere As String = String.Empty

		strWhere = "[ClassNumber] = " & utlData.DbString(strClassNumber)

		rdr = GetDataReader(strWhere, "")
		While rdr.Read()
			objRow = MapToObject(rdr)
		End While
		rdr.Close()
		Return objRow
	End Function




End Class
End Namespace
