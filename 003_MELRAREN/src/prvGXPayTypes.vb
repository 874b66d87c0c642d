''' <summary>
''' Builds SQL text for the PayTypes table and runs it through the shared glbConnections.Connection,
''' turning each result row into a clsGXPayTypes object. Every read goes through GetSelectString,
''' then GetDataReader, then MapToObject. The list, dictionary and lookup methods differ only in the
''' filter they pass and the collection they fill. Filters and sort orders are raw SQL fragments,
''' with values rendered by utlData.DbString or DbStringFK. PayTypeID is the key that Update,
''' GetByKey and every delete path match on.
''' </summary>
Friend Class prvGXPayTypes

    ''' <summary>
    ''' A blank RowID or PayTypeID gets a new GUID from the connection before the statement is
    ''' built, so the caller's object holds the generated keys afterwards. The column list and the
    ''' value list must stay in the same order; the return value is whatever Execute reports.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXPayTypes) As Integer

        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If

        If obj.PayTypeID = String.Empty Then
            obj.PayTypeID = glbConnections.Connection.GetGuid
        End If

        Dim strSql As String = "INSERT INTO [PayTypes] ("
        strSql += "[RowID],"
        strSql += "[PayTypeID],"
        strSql += "[Description],"
        strSql += "[T4Box],"
        strSql += "[RL1Box],"
        strSql += "[ExpenseAccountID],"
        strSql += "[HSF],"
        strSql += "[WCB],"
        strSql += "[Vacationable],"
        strSql += "[IsActive],"
        strSql += "[IncludeOnROEEarnings],"
        strSql += "[IncludeOnROEHours]) VALUES ("
        strSql += utlData.DbString(obj.RowID) + ","
        strSql += utlData.DbString(obj.PayTypeID) + ","
        strSql += utlData.DbString(obj.Description) + ","
        strSql += utlData.DbString(obj.T4Box) + ","
        strSql += utlData.DbString(obj.RL1Box) + ","
        strSql += utlData.DbStringFK(obj.ExpenseAccountID) + ","
        strSql += utlData.DbString(obj.HSF) + ","
        strSql += utlData.DbString(obj.WCB) + ","
        strSql += utlData.DbString(obj.Vacationable) + ","
        strSql += utlData.DbString(obj.IsActive) + ","
        strSql += utlData.DbString(obj.IncludeOnROEEarnings) + ","
        strSql += utlData.DbString(obj.IncludeOnROEHours) + ");"
        Return glbConnections.Connection.Execute(strSql)
    End Function

    ''' <summary>
    ''' Rewrites every non-key column of the row whose PayTypeID matches obj. RowID and PayTypeID
    ''' are never changed here, so a new key needs Delete followed by Insert.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXPayTypes) As Integer

        Dim strSql As String = "UPDATE [PayTypes] SET "
        strSql += "[Description] = " + utlData.DbString(obj.Description) + ","
        strSql += "[T4Box] = " + utlData.DbString(obj.T4Box) + ","
        strSql += "[RL1Box] = " + utlData.DbString(obj.RL1Box) + ","
        strSql += "[ExpenseAccountID] = " + utlData.DbStringFK(obj.ExpenseAccountID) + ","
        strSql += "[HSF] = " + utlData.DbString(obj.HSF) + ","
        strSql += "[WCB] = " + utlData.DbString(obj.WCB) + ","
        strSql += "[Vacationable] = " + utlData.DbString(obj.Vacationable) + ","
        strSql += "[IsActive] = " + utlData.DbString(obj.IsActive) + ","
        strSql += "[IncludeOnROEEarnings] = " + utlData.DbString(obj.IncludeOnROEEarnings) + ","
        strSql += "[IncludeOnROEHours] = " + utlData.DbString(obj.IncludeOnROEHours)
        ' The clause begins with a space, which keeps WHERE apart from the last value; that value
        ' is appended with no trailing separator.
        strSql += GetPkWhereClause(obj)
        Return glbConnections.Connection.Execute(strSql)
    End Function
	''' <summary>
	''' Reuses the unlimited query and drops its first seven characters, exactly the "SELECT "
	''' prefix. For intRows 5 the text becomes "SELECT TOP(" plus the rendered 5 plus ") [RowID],
	''' ...", with the same WHERE and ORDER BY. Changing the prefix in the other overload would
	''' break this offset.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
		Dim strSelectNoTop As String = GetSelectString(strWhere, strOrderBy)
		Return "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSelectNoTop.Substring(7)
	End Function
    ''' <summary>
    ''' The column order here fixes the ordinals MapToObject reads, from 0 for RowID to 11 for
    ''' IncludeOnROEHours. An empty or Nothing filter or sort leaves that clause out, since Len
    ''' returns 0 for both.
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String

        Dim strSelect As String = "SELECT "
        strSelect += "[RowID], "
        strSelect += "[PayTypeID], "
        strSelect += "[Description], "
        strSelect += "[T4Box], "
        strSelect += "[RL1Box], "
        strSelect += "[ExpenseAccountID], "
        strSelect += "[HSF], "
        strSelect += "[WCB], "
        strSelect += "[Vacationable], "
        strSelect += "[IsActive], "
        strSelect += "[IncludeOnROEEarnings], "
        strSelect += "[IncludeOnROEHours] "
        strSelect += "FROM [PayTypes]"
        If Len(strWhere) > 0 Then
            strSelect += " WHERE " + strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSelect += " ORDER BY " + strOrderBy
        End If

        Return strSelect
    End Function

    Public Shared Function Exists(ByVal strPayTypeID As String) As Boolean

        Dim strSelect As String = String.Empty

    ' True when at least one row has this PayTypeID. The two checks below need exactly one match
    ' instead.
    Return (Count("[PayTypeID] = " + utlData.DbString(strPayTypeID)) > 0)
    End Function

    Public Shared Function ExistsByDescription(ByVal strDescription As String) As Boolean

        ' True only when exactly one row matches; a description shared by two rows gives False.
        Return (glbConnections.Connection.Count("[PayTypes]", "[Description] = " + utlData.DbStringFK(strDescription)) = 1)
    End Function

    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

        Return (glbConnections.Connection.Count("[PayTypes]", "[RowID] = " + utlData.DbStringFK(strRowID)) = 1)
    End Function

    ''' <summary>
    ''' strWhere is inserted as a raw SQL condition, so any value in it must already be rendered, as
    ''' the wrapper methods do with DbString.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[PayTypes]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXPayTypes) As String
        Dim strWhereClause As String = " WHERE "
        strWhereClause += "[PayTypeID] = " + utlData.DbString(obj.PayTypeID)
        Return strWhereClause
    End Function

    ''' <summary>
    ''' This overload has no row limit; the overload taking intRows adds the TOP clause.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function

	Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Reads the current row by ordinal, so it only fits readers built from GetSelectString. It
    ''' does not advance the reader; the calling loop does that with Read.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPayTypes

        Dim obj As New clsGXPayTypes
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.PayTypeID, 1)
        rdr.MapValue(obj.Description, 2)
        rdr.MapValue(obj.T4Box, 3)
        rdr.MapValue(obj.RL1Box, 4)
        rdr.MapValue(obj.ExpenseAccountID, 5)
        rdr.MapValue(obj.HSF, 6)
        rdr.MapValue(obj.WCB, 7)
        rdr.MapValue(obj.Vacationable, 8)
        rdr.MapValue(obj.IsActive, 9)
        rdr.MapValue(obj.IncludeOnROEEarnings, 10)
        rdr.MapValue(obj.IncludeOnROEHours, 11)

        Return obj

    End Function

    ''' <summary>
    ''' Keys come from GetListKey, and two rows with the same key make Hashtable.Add throw.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim hshReturn As New Hashtable
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            Dim obj As clsGXPayTypes = MapToObject(rdr)
            hshReturn.Add(obj.GetListKey, obj)
        End While
        rdr.Close()
        Return hshReturn
    End Function
	''' <summary>
	''' Holds the same objects as GetList in an untyped ArrayList, in reader order.
	''' </summary>
	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
		Dim lstResult As New ArrayList
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			Dim obj As clsGXPayTypes = MapToObject(rdr)
			lstResult.Add(obj)
		End While
		rdr.Close()
		Return lstResult
	End Function
	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXPayTypes)
		Dim lstReturn As New List(Of clsGXPayTypes)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			lstReturn.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return lstReturn
	End Function

	''' <summary>
	''' Like GetList but capped at intRows rows by TOP. Without an ORDER BY, which rows come back is
	''' up to the database.
	''' </summary>
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXPayTypes)
		Dim lstReturn As New List(Of clsGXPayTypes)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		While rdr.Read
			lstReturn.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return lstReturn
	End Function

	Public Shared Function GetListAll() As List(Of clsGXPayTypes)
		Return GetList("", "[Description]")
	End Function
    ''' <summary>
    ''' Same as GetHashTable but typed; Dictionary.Add throws if GetListKey repeats.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXPayTypes)
        Dim dctResult As New Dictionary(Of String, clsGXPayTypes)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            Dim obj As clsGXPayTypes = MapToObject(rdr)
            dctResult.Add(obj.GetListKey, obj)
        End While
        rdr.Close()
        Return dctResult
    End Function
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXPayTypes)
        Return GetDictionary("", "[Description]")
    End Function

    ''' <summary>
    ''' An empty filter makes Count take every row, the same convention the list methods use.
    ''' </summary>
    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function
    ''' <summary>
    ''' An empty ID returns Nothing without querying. Otherwise the loop keeps the last row read, so
    ''' no match also gives Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strPayTypeID As String) As clsGXPayTypes

        Dim strSelect As String = String.Empty
        Dim objResult As clsGXPayTypes = Nothing

		If strPayTypeID = String.Empty Then
			Return Nothing
		End If

        Dim rdr As clsDbReader = GetDataReader("[PayTypeID] = " + utlData.DbString(strPayTypeID), "")
        While rdr.Read
            objResult = MapToObject(rdr)
        End While
        rdr.Close()

        Return objResult

    End Function

    ''' <summary>
    ''' Unlike GetByKey, this has no empty-string shortcut. If several rows share the description,
    ''' the last one read is returned, and with no sort order which one that is depends on the
    ''' database.
    ''' </summary>
    Public Shared Function GetByDescription(ByVal strDescription As String) As clsGXPayTypes

        Dim strSelect As String = String.Empty
        Dim objResult As clsGXPayTypes = Nothing

        Dim rdr As clsDbReader = GetDataReader("[Description] = " + utlData.DbString(strDescription), "")
        While rdr.Read
            objResult = MapToObject(rdr)
        End While
        rdr.Close()
        Return objResult
    End Function

    ''' <summary>
    ''' Same last-row-wins loop as GetByDescription, keyed on RowID instead.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXPayTypes

        Dim strSelect As String = String.Empty
        Dim objResult As clsGXPayTypes = Nothing

        Dim rdr As clsDbReader = GetDataReader("[RowID] = " + utlData.DbString(strRowID), "")
        While rdr.Read
            objResult = MapToObject(rdr)
        End While
        rdr.Close()
        Return objResult
    End Function

    ''' <summary>
    ''' Private, so outside callers delete through Delete, DeleteWhere or the wrappers built on
    ''' them.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strPayTypeID As String) As Integer

        Dim strDelete As String = "DELETE FROM [PayTypes] WHERE "
        strDelete += "[PayTypeID] = " + utlData.DbString(strPayTypeID)
        Return glbConnections.Connection.Execute(strDelete)

    End Function

    Public Shared Function Delete(ByRef obj As clsGXPayTypes) As Integer

        Return DeleteByKey(obj.PayTypeID)
    End Function

    ''' <summary>
    ''' Loads all matching rows first, then deletes them one at a time by PayTypeID and sums the
    ''' counts Execute returns. An empty filter matches everything, which is how DeleteAll works.
    ''' Because each delete is keyed by PayTypeID, any row sharing an ID with a matched row goes
    ''' too.
    ''' </summary>
    Public Shared Function DeleteWhere(strWhere As String) As Integer
        Dim intResult As Integer
        For Each obj As clsGXPayTypes In GetList(strWhere, "")
            intResult += Delete(obj)
        Next
        Return intResult
    End Function
    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")

    End Function

    ''' <summary>
    ''' Uses DbStringFK for the account value, the same function Insert and Update use to write that
    ''' column.
    ''' </summary>
    Public Shared Function CountByExpenseAccountID(ByVal strExpenseAccountID As String) As Integer

        Return glbConnections.Connection.Count("[PayTypes]", "[ExpenseAccountID] = " + utlData.DbStringFK(strExpenseAccountID))
    End Function

    Public Shared Function GetListByExpenseAccountID(ByVal strExpenseAccountID As String) As List(Of clsGXPayTypes)
        Return GetList("[ExpenseAccountID] = " + utlData.DbStringFK(strExpenseAccountID), "[Description]")
    End Function

    ''' <summary>
    ''' Unlike GetListByExpenseAccountID, this passes no sort order, since a dictionary is looked up
    ''' by key.
    ''' </summary>
    Public Shared Function GetDictionaryByExpenseAccountID(ByVal strExpenseAccountID As String) As Dictionary(Of String, clsGXPayTypes)
        Return GetDictionary("[ExpenseAccountID] = " + utlData.DbStringFK(strExpenseAccountID), "")
    End Function

    Public Shared Function DeleteByExpenseAccountID(ByVal strExpenseAccountID As String) As Integer

        Return DeleteWhere("[ExpenseAccountID] = " + utlData.DbStringFK(strExpenseAccountID))
    End Function

    ''' <summary>
    ''' The filter and sort here name columns without brackets, unlike the other queries in this
    ''' class.
    ''' </summary>
    Public Shared Function GetListActive() As List(Of clsGXPayTypes)
        Return GetList("IsActive = " & utlData.DbString(True), "Description")
    End Function
	Public Shared Function GetArrayListActive() As ArrayList
		Return GetArrayList("IsActive = " & utlData.DbString(True), "Description")
	End Function

	Public Shared Function GetArrayListAll() As ArrayList
		Return GetArrayList("", "Description")
	End Function

	''' <summary>
	''' Returns each distinct pay type the employee was paid under from January 1 of the cheque
	''' date's year through the cheque date itself, which BETWEEN includes. For a cheque in
	''' mid-June, every cheque since the start of that year counts. Detail lines with a zero amount
	''' or no pay type are skipped, and the upper bound keeps any time part dtmChequeDate carries.
	''' </summary>
	Public Shared Function GetIDListForEmployeeAndDate(ByVal strEmployeeID As String,
                                                       ByVal dtmChequeDate As Date) As List(Of String)

        Dim strSql As String = "SELECT DISTINCT [PayTypeID]"
        strSql += " FROM [PayCheques], [PayChequeDetails]"
        strSql += " WHERE [PayCheques].[PayChequeID] = [PayChequeDetails].[PayChequeID]"
        strSql += " AND [PayCheques].[EmployeeID] = " + utlData.DbString(strEmployeeID)
        strSql += " AND [PayCheques].[ChequeDate] BETWEEN " + utlData.DbString(New Date(dtmChequeDate.Year, 1, 1)) + " AND " + utlData.DbString(dtmChequeDate) + " "
        strSql += " AND [PayChequeDetails].[Amount] <> 0"
        strSql += " AND [PayChequeDetails].[PayTypeID] IS NOT NULL"

        Return glbConnections.Connection.GetStringList(strSql)
    End Function

End Class
