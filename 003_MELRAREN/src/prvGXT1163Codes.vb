Option Strict Off
Option Explicit On

''' <summary>
''' Reads and writes rows of the T1163Codes table by building SQL text, and keeps a shared, lazily
''' built in-memory list of built-in code rows. Each write (Insert, Update, Delete) runs its
''' statement through Connection.Execute and then records a synchronization log entry keyed by the
''' row's RowID, so each change made through these methods is tracked. Queries start from
''' GetSelectString and go through GetDataReader, and MapToObject turns each row into a
''' clsGXT1163Codes by column position, so that position must match the SELECT list.
''' GetIDFromStaticByCodeAndInsert joins the two halves: it prefers an existing table row for a code
''' and otherwise copies the matching built-in row into the table.
''' </summary>
Friend Class prvGXT1163Codes

    '*******************************************************************
    'Business Class Create Definition
    '*******************************************************************

    'Table: T1163Codes
    'Primary key: T1163CodeID

    '=====================================================================================================

    Private Shared mlstStaticList As List(Of clsGXT1163Codes)

    ''' <summary>
    ''' Fills in any missing RowID and T1163CodeID with new GUIDs from Connection.GetGuid, writes
    ''' all seven columns in one INSERT, logs the insert, and returns whatever Connection.Execute
    ''' returned. The generated IDs are stored on the passed object, so after the call the caller
    ''' holds the same keys that went to the database, and a second Insert of the same object reuses
    ''' them. GetIDFromStaticByCodeAndInsert compares the result with Nothing, which for an Integer
    ''' is 0, so a zero result is treated there as a failed insert.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXT1163Codes) As Integer

        Dim strSql As String

        ' In Visual Basic a Nothing string compares equal to String.Empty with =, so both a null
        ' and an empty RowID get a new GUID here; any other value, including whitespace, is kept
        ' as given.
        If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid
        ' The primary key is filled the same way but by a separate GetGuid call, so RowID and
        ' T1163CodeID are separate identifiers: Update and Delete locate rows by T1163CodeID,
        ' while the sync log records RowID.
        If obj.T1163CodeID = String.Empty Then obj.T1163CodeID = Connection.GetGuid

        ' The column list order here must match the value order below; both follow the same seven
        ' fields that GetSelectString reads and MapToObject maps by position.
        strSql = "INSERT INTO [T1163Codes] ("
        strSql = strSql & "[RowID],"
        strSql = strSql & "[T1163CodeID],"
        strSql = strSql & "[Code],"
        strSql = strSql & "[Description],"
        strSql = strSql & "[ReportSection],"
        strSql = strSql & "[AccountType],"
        strSql = strSql & "[ShowOnAgriStabilitySupplementary]) VALUES ("

        ' Every value, including the Integer Code and the Boolean flag, is passed through
        ' DbString, so each literal is formatted by the same helper before being joined into the
        ' SQL text.
        strSql = strSql & DbString(obj.RowID) & ","
        strSql = strSql & DbString(obj.T1163CodeID) & ","
        strSql = strSql & DbString(obj.Code) & ","
        strSql = strSql & DbString(obj.Description) & ","
        strSql = strSql & DbString(obj.ReportSection) & ","
        strSql = strSql & DbString(obj.AccountType) & ","
        ' The closing parenthesis ends the VALUES list opened above, and the statement is
        ' terminated with a semicolon, unlike the UPDATE built in Update.
        strSql = strSql & DbString(obj.ShowOnAgriStabilitySupplementary) & ");"

        ' Insert doubles as the function's return variable in Visual Basic, so the Execute result
        ' is kept in it while the log call runs.
        Insert = Connection.Execute(strSql)

        ' The sync log call follows Execute unconditionally; the table enum and the RowID tie the
        ' entry to this row, so RowID must be set before this point, which the check at the top of
        ' the method guarantees.
        Call mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.T1163Codes, obj.RowID)

        Return Insert

    End Function

    ''' <summary>
    ''' Overwrites the five non-key columns of the row whose T1163CodeID matches the object, then
    ''' logs an Update keyed by the object's RowID and returns the Execute result. RowID and
    ''' T1163CodeID are not written here, so changing either on the object does not move or rename
    ''' the stored row; a changed T1163CodeID simply points the WHERE clause at a different row or
    ''' at none. Unlike Insert, no GUID is generated, so an object with an empty T1163CodeID is
    ''' matched against DbString of that empty value.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXT1163Codes) As Integer

        Dim strSql As String

        ' SET assignments are joined with commas, and the last one has no trailing comma because
        ' GetPkWhereClause follows it directly.
        strSql = "UPDATE [T1163Codes] SET "
        strSql = strSql & "[Code] = " & DbString(obj.Code) & ","
        strSql = strSql & "[Description] = " & DbString(obj.Description) & ","
        strSql = strSql & "[ReportSection] = " & DbString(obj.ReportSection) & ","
        strSql = strSql & "[AccountType] = " & DbString(obj.AccountType) & ","
        strSql = strSql & "[ShowOnAgriStabilitySupplementary] = " & DbString(obj.ShowOnAgriStabilitySupplementary)

        ' The WHERE text from GetPkWhereClause begins with a space, so it can be appended straight
        ' after the last assignment without extra padding.
        strSql = strSql & GetPkWhereClause(obj)

        Update = Connection.Execute(strSql)

        ' Logged with RowID rather than the primary key, matching Insert and Delete, so the sync
        ' log identifies rows by RowID for every write in this class.
        Call mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.T1163Codes, obj.RowID)

        Return Update

    End Function

    ''' <summary>
    ''' Row-limited variant used by the three-argument GetDataReader and so by GetTopList. It builds
    ''' the full unlimited SELECT and then splices in TOP: Substring(7) drops exactly the seven
    ''' characters "SELECT " that the two-argument overload starts with, leaving the column list,
    ''' FROM, WHERE and ORDER BY intact. For example, with intRows = 5 the result starts "SELECT
    ''' TOP(" followed by DbString(5), then ") [RowID], [T1163CodeID], ...". If the base text ever
    ''' stops starting with "SELECT ", the splice cuts the wrong characters.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSql As String
        strSql = GetSelectString(strWhere, strOrderBy)
        ' The count is formatted by DbString like every other literal in this class and wrapped in
        ' parentheses, the form TOP(n) takes.
        strSql = "SELECT TOP(" & DbString(intRows) & ") " & strSql.Substring(7)
        Return strSql
    End Function

    ''' <summary>
    ''' Builds the base query: a fixed seven-column SELECT from T1163Codes, with WHERE and ORDER BY
    ''' appended only when their text is non-empty. The caller's strWhere and strOrderBy are
    ''' inserted verbatim, so they must already be valid SQL fragments with any literals formatted,
    ''' as the callers in this class do with DbString. Len returns 0 for Nothing as well as for an
    ''' empty string, so passing either skips the clause; GetListAll and the lookups pass "" for no
    ''' order.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSql As String

        ' The literal is exactly "SELECT " with one trailing space, seven characters, because the
        ' row-limited overload removes the first seven characters to insert TOP; change both
        ' together.
        strSql = "SELECT "
        ' Column order here is the contract with MapToObject, which reads ordinals 0 to 6; adding
        ' or reordering a column needs the same change there.
        strSql = strSql & "[RowID], [T1163CodeID], [Code], [Description], [ReportSection], [AccountType], [ShowOnAgriStabilitySupplementary] "
        strSql = strSql & "FROM [T1163Codes]"

        If Len(strWhere) > 0 Then
            strSql = strSql & " WHERE " & strWhere
        End If

        ' ORDER BY is appended after WHERE so the clauses stay in the order SQL requires; with an
        ' empty order the row order is left to the database.
        If Len(strOrderBy) > 0 Then
            strSql = strSql & " ORDER BY " & strOrderBy
        End If

        Return strSql

    End Function

    ''' <summary>
    ''' Checks the primary key through Count and is True for one or more matching rows, unlike
    ''' ExistsByCode and ExistsByRowID, which require exactly one.
    ''' </summary>
    Public Shared Function Exists(ByVal strT1163CodeID As String) As Boolean
        Dim strWhere As String = String.Empty
        ' The key is formatted with DbString here, while ExistsByCode and ExistsByRowID format
        ' their values with DbStringFK.
        Return Count("[T1163CodeID] = " & DbString(strT1163CodeID)) > 0
    End Function

    ''' <summary>
    ''' True only when exactly one row has this Code; zero matches or a duplicated code (a count of
    ''' 2 or more) both give False. The Integer is formatted with DbStringFK, whereas GetByCode
    ''' formats the same value with DbString, so the two can build different literals for one code.
    ''' </summary>
    Public Shared Function ExistsByCode(ByVal intCode As Integer) As Boolean
        Return Connection.Count("[T1163Codes]", "[Code] = " & DbStringFK(intCode)) = 1
    End Function


    ''' <summary>
    ''' Same exactly-one rule as ExistsByCode, applied to RowID: if two rows share a RowID this
    ''' returns False, while GetByRowID would still return one of them.
    ''' </summary>
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        Return Connection.Count("[T1163Codes]", "[RowID] = " & DbStringFK(strRowID)) = 1
    End Function

    ''' <summary>
    ''' Thin wrapper over Connection.Count for this table; strWhere is passed through unchanged, and
    ''' CountAll relies on it by passing an empty filter.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return Connection.Count("[T1163Codes]", strWhere)
    End Function

    ''' <summary>
    ''' Returns the WHERE clause, leading space included, that identifies one row by primary key;
    ''' Update is its caller. DeleteByKey builds its own copy of the same condition, so a change to
    ''' the key column must be made in both places.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXT1163Codes) As String

        Dim strSql As String = String.Empty

        strSql = " WHERE "
        ' Matches by T1163CodeID only; RowID plays no part in locating the row to update.
        strSql = strSql & "[T1163CodeID] = " & DbString(obj.T1163CodeID)

        Return strSql

    End Function

    ''' <summary>
    ''' Returns an open reader over the base query; the caller must read it and call Close, as each
    ''' list builder in this class does once its loop ends.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Row-limited reader; the limit is applied in SQL through the three-argument GetSelectString,
    ''' so only the first intRows rows after ordering come back. Without an ORDER BY, which rows
    ''' those are is up to the database.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    ''' <summary>
    ''' Loads the same query into a DataSet through Connection.GetDataset instead of a reader, so
    ''' there is no reader to close and no mapping through MapToObject.
    ''' </summary>
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function


    ''' <summary>
    ''' Turns the current reader row into a new clsGXT1163Codes by ordinal: 0 RowID, 1 T1163CodeID,
    ''' 2 Code, 3 Description, 4 ReportSection, 5 AccountType, 6 ShowOnAgriStabilitySupplementary,
    ''' the same order as the SELECT in GetSelectString. It reads only the row the reader is
    ''' positioned on, so callers call rdr.Read first and call MapToObject once per successful Read.
    ''' Each call returns a fresh object, never one shared with the static list.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXT1163Codes

        Dim obj As New clsGXT1163Codes

        With rdr
            .MapValue(obj.RowID, 0)
            .MapValue(obj.T1163CodeID, 1)
            .MapValue(obj.Code, 2)
            .MapValue(obj.Description, 3)
            .MapValue(obj.ReportSection, 4)
            .MapValue(obj.AccountType, 5)
            .MapValue(obj.ShowOnAgriStabilitySupplementary, 6)
        End With

        Return obj

    End Function

    ''' <summary>
    ''' Reads each matching row and stores the object under its GetListKey value in a non-generic
    ''' Hashtable. Hashtable.Add throws if two rows yield the same key, so the query must not return
    ''' two rows with equal keys. GetDictionary does the same with a typed Dictionary; both key on
    ''' GetListKey, not on the primary key.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim objObject As clsGXT1163Codes
        Dim rdr As clsDbReader
        Dim ht As New Hashtable

        ' The reader is opened here and consumed to its end by the loop before being closed.
        rdr = GetDataReader(strWhere, strOrderBy)

        ' add each object to the List
        Do While rdr.Read()
            objObject = MapToObject(rdr)
            ' GetListKey supplies the key, so rows with equal keys cannot both be added.
            ht.Add(objObject.GetListKey, objObject)
        Loop

        ' The reader is closed once every row is mapped; the returned table holds only the mapped
        ' objects.
        rdr.Close()

        Return ht

    End Function

    ''' <summary>
    ''' Same read loop as GetList but returns an untyped ArrayList, so callers must cast each
    ''' element to clsGXT1163Codes. Rows keep the order produced by strOrderBy, and rows are never
    ''' merged because nothing is keyed.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim objObject As clsGXT1163Codes
        Dim rdr As clsDbReader
        Dim arr As New ArrayList

        rdr = GetDataReader(strWhere, strOrderBy)

        ' add each object to the List
        Do While rdr.Read()
            objObject = MapToObject(rdr)
            arr.Add(objObject)
        Loop

        rdr.Close()

        Return arr

    End Function

    ''' <summary>
    ''' Main typed query: one clsGXT1163Codes per row in reader order, and an empty list rather than
    ''' Nothing when no row matches. GetListAll and DeleteWhere build on it.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXT1163Codes)

        Dim rdr As clsDbReader
        Dim lst As New List(Of clsGXT1163Codes)

        rdr = GetDataReader(strWhere, strOrderBy)

        ' add each object to the List
        Do While rdr.Read()
            ' MapToObject runs after each successful Read, so each list element reflects exactly
            ' one row.
            lst.Add(MapToObject(rdr))
        Loop

        ' The reader is closed only after the loop has read past the last row.
        rdr.Close()

        Return lst

    End Function

    ''' <summary>
    ''' Like GetList but limited to intRows rows in SQL through the TOP splice in GetSelectString;
    ''' pass an order when a particular subset is needed, for example "[Code]" to get the lowest
    ''' codes first.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXT1163Codes)

        Dim rdr As clsDbReader
        Dim lst As New List(Of clsGXT1163Codes)

        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        ' add each object to the List
        Do While rdr.Read()
            lst.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return lst

    End Function

    Public Shared Function GetListAll() As List(Of clsGXT1163Codes)
        ' Every row, ordered by Code, the same order GetDictionaryAll uses.
        Return GetList("", "[Code]")
    End Function

    ''' <summary>
    ''' Typed counterpart of GetHashTable: each row is keyed by GetListKey, and Dictionary.Add
    ''' throws an ArgumentException on a repeated key. Rows are added in query order, but the
    ''' framework does not promise Dictionary enumeration order, so strOrderBy does not fix the
    ''' order callers see.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXT1163Codes)

        Dim rdr As clsDbReader
        Dim lst As New Dictionary(Of String, clsGXT1163Codes)

        rdr = GetDataReader(strWhere, strOrderBy)

        ' add each object to the List
        Do While rdr.Read()
            Dim obj As clsGXT1163Codes = MapToObject(rdr)
            ' A second row with the same GetListKey value stops the load with an exception at this
            ' Add.
            lst.Add(obj.GetListKey, obj)
        Loop

        rdr.Close()

        Return lst

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXT1163Codes)
        ' All rows keyed by GetListKey; the ORDER BY on Code only affects the order in which keys
        ' are added.
        Return GetDictionary("", "[Code]")
    End Function

    Public Shared Function CountAll() As Integer
        ' Passes an empty filter to Count, the same no-filter convention GetListAll and DeleteAll
        ' use.
        Return Count("")
    End Function

    ''' <summary>
    ''' Looks a row up by primary key and returns Nothing for an empty key without touching the
    ''' database; a Nothing argument is caught too, since it compares equal to String.Empty in
    ''' Visual Basic. When rows match, the loop maps each one and keeps the last, so a single match
    ''' returns that row and no match returns the initial Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strT1163CodeID As String) As clsGXT1163Codes

        Dim rdr As clsDbReader
        Dim obj As clsGXT1163Codes = Nothing
        Dim strWhere As String = String.Empty

        If strT1163CodeID = String.Empty Then Return Nothing

        ' The key is formatted with DbString and no order is requested, since a primary key lookup
        ' expects at most one row.
        rdr = GetDataReader("[T1163CodeID] = " & DbString(strT1163CodeID), "")

        ' The loop runs through all matches rather than stopping at the first; with more than one
        ' row the last one read wins.
        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj

    End Function

    ''' <summary>
    ''' Returns the row with this Code, or Nothing if none; if several rows share the code, the last
    ''' one read is returned. Unlike GetByKey there is no guard on the argument, so a Code of 0 is
    ''' still queried. GetIDFromStaticByCodeAndInsert uses this to decide whether a built-in code is
    ''' already in the table.
    ''' </summary>
    Public Shared Function GetByCode(ByVal intCode As Integer) As clsGXT1163Codes

        Dim rdr As clsDbReader
        Dim obj As clsGXT1163Codes = Nothing
        Dim strWhere As String = String.Empty

        ' DbString formats the Integer code here, while ExistsByCode uses DbStringFK for the same
        ' column.
        rdr = GetDataReader("[Code] = " & DbString(intCode), "")

        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj

    End Function

    ''' <summary>
    ''' Same last-row-wins pattern keyed on RowID, the identifier the sync log records; an empty or
    ''' Nothing RowID is not checked first and is passed through DbString into the query.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXT1163Codes

        Dim rdr As clsDbReader
        Dim obj As clsGXT1163Codes = Nothing
        Dim strWhere As String = String.Empty

        rdr = GetDataReader("[RowID] = " & DbString(strRowID), "")

        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj

    End Function

    ''' <summary>
    ''' Private delete by primary key with no sync log entry; Delete wraps it and adds the log, so
    ''' removals through the public methods are recorded.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strT1163CodeID As String) As Integer

        Dim strSql As String

        strSql = "DELETE FROM [T1163Codes] WHERE "
        strSql = strSql & "[T1163CodeID] = " & DbString(strT1163CodeID)

        DeleteByKey = Connection.Execute(strSql)

    End Function

    ''' <summary>
    ''' Removes the row by the object's T1163CodeID and logs a Delete under the object's RowID. The
    ''' function result is set before the log call and returned at End Function, so the caller gets
    ''' DeleteByKey's Execute result; the log call runs whatever that result is.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXT1163Codes) As Integer

        Delete = DeleteByKey(obj.T1163CodeID)

        ' RowID comes from the object, not from the database, so the object must carry the RowID
        ' of the row being removed; objects from GetList and the Get methods do.
        Call mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.T1163Codes, obj.RowID)

    End Function

    ''' <summary>
    ''' Deletes row by row instead of with one DELETE ... WHERE statement: it first loads the
    ''' matching rows with GetList, then calls Delete for each, so every removed row gets its own
    ''' sync log entry with its RowID. The return is the sum of the Delete results, for example
    ''' three matches each returning 1 give 3. An empty filter selects every row, which is how
    ''' DeleteAll works.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim lst As List(Of clsGXT1163Codes)
        Dim obj As clsGXT1163Codes
        Dim intCount As Integer

        ' The list is fully loaded and its reader closed before any delete runs, so no read is
        ' open while rows are being removed.
        lst = GetList(strWhere, "")

        For Each obj In lst
            ' Each Delete both removes and logs one row, and its result is added to the running
            ' total.
            intCount += Delete(obj)
        Next

        Return intCount

    End Function

    Public Shared Function DeleteAll() As Integer
        ' Clears the table through DeleteWhere with no filter, so each row is removed and logged
        ' individually.
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' Returns the T1163CodeID for a code, inserting the built-in row for that code if the table
    ''' lacks it. Order: a code of 0 returns String.Empty; an existing table row wins and its ID is
    ''' returned; otherwise the first static-list row with that code is checked with
    ''' IsValidForInsert, inserted, and its new ID returned. Nothing is returned when that check or
    ''' the insert fails, and String.Empty when the code is not in the static list, so callers
    ''' comparing with = see both as empty while Is Nothing tells them apart.
    ''' </summary>
    Public Shared Function GetIDFromStaticByCodeAndInsert(ByVal intCode As Integer) As String

        ' Nothing converts to 0 for an Integer, so this rejects code 0 and only that value; no row
        ' in the static list uses code 0.
        If intCode = Nothing Then Return String.Empty

        '===============================================================
        ' NEW PATCH LOGIC
        ' Applicable to commands where business rules are enforced
        ' by referencing static lists.
        ' Check to see if the object already exists in the table.
        ' If it exists, do not insert it from the static list.
        '===============================================================

        Dim obj As clsGXT1163Codes = prvGXT1163Codes.GetByCode(intCode)
        ' A table row takes priority over the built-in list, so a stored row whose fields were
        ' edited (a changed description, say) is not replaced by the static version.
        If obj IsNot Nothing Then
            Return obj.T1163CodeID
        End If

        '===============================================================

        For Each obj In prvGXT1163Codes.GetStaticList
            ' The first match ends the search through Return; codes in the static list are added
            ' in ascending order without repeats, so the first match is the only one.
            If obj.Code = intCode Then
                ' IsValidForInsert on the built-in row decides whether it may be copied; when it
                ' reports False nothing is written and Nothing is returned.
                If obj.IsValidForInsert = False Then
                    Return Nothing
                End If
                ' The static object itself is passed to Insert, so Insert writes new RowID and
                ' T1163CodeID GUIDs onto this shared instance; they stay on it for the life of the
                ' cached list, and later callers of GetStaticList see those IDs. Comparing the
                ' Integer result with Nothing tests for 0.
                If prvGXT1163Codes.Insert(obj) = Nothing Then
                    Return Nothing
                End If
                ' The ID returned is the one Insert placed on the cached object, either just now
                ' or on an earlier call.
                Return obj.T1163CodeID
            End If
        Next

        ' Reached only when neither the table nor the static list has a row with this code.
        Return String.Empty


    End Function

    ''' <summary>
    ''' Looks the code up in the built-in list only, never in the table; List.Find returns Nothing
    ''' when no row matches. The returned object is the shared cached instance, so changes to it
    ''' alter the static list for every caller.
    ''' </summary>
    Public Shared Function GetBuiltInByCode(ByVal intCode As Integer) As clsGXT1163Codes

        ' GetStaticList performs the lazy load, so this lookup works even when it is the first
        ' static access.
        Return prvGXT1163Codes.GetStaticList.Find(Function(x) x.Code = intCode)

    End Function

    ''' <summary>
    ''' Builds a new list on each call holding the built-in rows whose AccountType is not empty; the
    ''' list is new, but its elements are the shared cached instances.
    ''' </summary>
    Public Shared Function GetStaticListIncomeExpense() As List(Of clsGXT1163Codes)
        ' Loads the static list on first use, the same check GetStaticList makes.
        If mlstStaticList Is Nothing Then LoadStaticList()
        Dim lst As New List(Of clsGXT1163Codes)
        For Each obj In mlstStaticList
            ' In Visual Basic, <> String.Empty is False for both an empty and a Nothing
            ' AccountType, so both are left out.
            If obj.AccountType <> String.Empty Then
                lst.Add(obj)
            End If
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Returns the cached built-in list itself, not a copy, building it on the first call; adding
    ''' or removing items through the returned reference changes what each later caller sees.
    ''' </summary>
    Public Shared Function GetStaticList() As List(Of clsGXT1163Codes)

        ' Lazy load: mlstStaticList is assigned only in LoadStaticList and nothing here clears it,
        ' so the list is built once per process and its Translate results keep the language active
        ' at that first call.
        If mlstStaticList Is Nothing Then LoadStaticList()
        Return mlstStaticList

    End Function

    ''' <summary>
    ''' Builds the built-in code list in memory, one clsGXT1163Codes per Add with an integer code, a
    ''' description chosen by utlCmn.Translate from an English and a French text, two short text
    ''' codes and a Boolean. Rows are added in ascending code order and no code repeats, which keeps
    ''' the first-match lookups in GetIDFromStaticByCodeAndInsert and GetBuiltInByCode unambiguous.
    ''' Nothing here touches the database; rows reach the table only through
    ''' GetIDFromStaticByCodeAndInsert.
    ''' </summary>
    Private Shared Sub LoadStaticList()

        ' A new list replaces the field before any row is added, so the Nothing checks in the
        ' getters stop triggering from this point on, while the Adds below are still filling it.
        mlstStaticList = New List(Of clsGXT1163Codes)


        'PLEASE REFER TO UFX722 or T1163 Income / Expense Item definition guideline for each row
        'changed waste manure to manure due to new T1163
        mlstStaticList.Add(New clsGXT1163Codes(2, utlCmn.Translate("Canadian Wheat Board Payments", "Paiements de la Commission canadienne du blé"), "CM", "I", True))
        ' Translate runs once per row at load time, so each cached row holds the description in
        ' one language only.
        mlstStaticList.Add(New clsGXT1163Codes(3, utlCmn.Translate("Barley", "Orge"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(4, utlCmn.Translate("Beans (Dry Edible)", "Haricot (sec comestible)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(6, utlCmn.Translate("Borage", "Bourrache"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(7, utlCmn.Translate("Buckwheat", "Sarrasin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(8, utlCmn.Translate("Canary Seed", "Graine d'alpiste des Canaries"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(10, utlCmn.Translate("Canola", "Canola"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(11, utlCmn.Translate("Corn (Seed)", "Maïs (semences)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(12, utlCmn.Translate("Faba Beans", "Féverole"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(13, utlCmn.Translate("Field Peas", "Pois sec (semences)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(14, utlCmn.Translate("Flaxseed", "Graine de lin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(15, utlCmn.Translate("Forage Seed", "Semence fourragère"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(23, utlCmn.Translate("Chick peas/garbonzo beans", "Pois chiche/Garbanzo"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(24, utlCmn.Translate("Mixed Grain", "Grains mélangés"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(25, utlCmn.Translate("Beans, Fresh", "Haricot frais"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(30, utlCmn.Translate("Hemp", "Chanvre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(36, utlCmn.Translate("Khorasan wheat/kamut", "Kamut"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(37, utlCmn.Translate("Spelt", "Épeautre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(38, utlCmn.Translate("Oilseed Radish", "Radis oléagineux"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(39, utlCmn.Translate("Grain (Pellets, Screenings, Silage)", "Grains (granulés, criblures et ensilage)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(40, utlCmn.Translate("Lathyrus", "Lathyrus"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(41, utlCmn.Translate("Lentils", "Lentille"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(42, utlCmn.Translate("Lupins", "Lupin"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(43, utlCmn.Translate("Millet", "Millet"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(44, utlCmn.Translate("Mustard Seed", "Graine de moutarde"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(45, utlCmn.Translate("Oats (Seed)", "Avoine (semences)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(46, utlCmn.Translate("Prepared Feed and Protein Supplements (Itemized)", "Aliments préparés pour animaux et compléments protéiques"), "CM", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(47, utlCmn.Translate("Quinoa", "Quinoa"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(48, utlCmn.Translate("Rice", "Riz"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(49, utlCmn.Translate("Rye", "Seigle"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(50, utlCmn.Translate("Safflower", "Carthame"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(51, utlCmn.Translate("Vegetable Seed (seed production only)", "Semences de légumes (production de semences uniq.)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(53, utlCmn.Translate("Soybeans, including canatto, nato (seed)", "Fève soja, y compris canatto et nato (semences)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(54, utlCmn.Translate("Sunflowers", "Tournesol"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(55, utlCmn.Translate("Triticale", "Triticale"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(56, utlCmn.Translate("Wheat (Seed)", "Blé (semences)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(60, utlCmn.Translate("Apples", "Pomme"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(65, utlCmn.Translate("Currants (Black,Red)", "Groseille (noire et rouge)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(66, utlCmn.Translate("Blackberries", "Mûre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(67, utlCmn.Translate("Blueberries", "Bleuet"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(68, utlCmn.Translate("Cranberries", "Canneberge"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(69, utlCmn.Translate("Gooseberries", "Groseille à maquereau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(70, utlCmn.Translate("Loganberries", "Mûre de Logan"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(71, utlCmn.Translate("Raspberries", "Framboise"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(72, utlCmn.Translate("Saskatoon Berries", "Amélanche"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(73, utlCmn.Translate("Strawberries", "Fraise"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(74, utlCmn.Translate("Elderberries", "Baie de sureau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(75, utlCmn.Translate("Haskap", "Haskap"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(76, utlCmn.Translate("Seabuckthorn", "Argousier"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(81, utlCmn.Translate("Fruit Juice (Except Apple)", "Jus de fruit (sauf de pomme)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(82, utlCmn.Translate("Grapefruit", "Pamplenousse"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(83, utlCmn.Translate("Grapes", "Raisin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(84, utlCmn.Translate("Kiwi Fruit", "Kiwi"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(85, utlCmn.Translate("Lemons", "Citron"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(86, utlCmn.Translate("Oranges", "Orange"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(87, utlCmn.Translate("Watermelon", "Melon d'eau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(88, utlCmn.Translate("Wine", "Vin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(91, utlCmn.Translate("Apricots", "Abricot"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(92, utlCmn.Translate("Cherries (Sweet, Sour)", "Cerise (douce ou sûre)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(93, utlCmn.Translate("Nectarines", "Nectarine"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(94, utlCmn.Translate("Peaches", "Pêche"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(95, utlCmn.Translate("Pears", "Poire"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(96, utlCmn.Translate("Plums", "Prune"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(97, utlCmn.Translate("Prunes", "Pruneau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(101, utlCmn.Translate("Anise", "Anis"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(102, utlCmn.Translate("Basil", "Basilic"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(103, utlCmn.Translate("Caraway Seed", "Graine de carvi"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(104, utlCmn.Translate("Chives", "Ciboulette"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(105, utlCmn.Translate("Cilantro", "Cilantro"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(106, utlCmn.Translate("Comfrey", "Consoude"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(107, utlCmn.Translate("Coriander", "Coriandre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(108, utlCmn.Translate("Dill", "Aneth"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(110, utlCmn.Translate("Fennel", "Fenouil"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(111, utlCmn.Translate("Fenugreek", "Fenugrec"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(113, utlCmn.Translate("Garlic", "Ail"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(114, utlCmn.Translate("Ginseng", "Ginseng"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(115, utlCmn.Translate("Marjoram", "Marjolaine"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(116, utlCmn.Translate("Mint", "Menthe"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(117, utlCmn.Translate("Monarada", "Monarde"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(118, utlCmn.Translate("Oregano", "Origan"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(119, utlCmn.Translate("Parsley", "Persil"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(120, utlCmn.Translate("Pepper", "Poivre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(121, utlCmn.Translate("Rosemary", "Romarin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(122, utlCmn.Translate("Sage", "Sauge"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(123, utlCmn.Translate("Salsify", "Salsifis"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(125, utlCmn.Translate("Summer Savory", "Sarriette"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(126, utlCmn.Translate("Tarragon", "Estragon"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(127, utlCmn.Translate("Thyme", "Thym"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(128, utlCmn.Translate("Watercress", "Cresson de fontaine"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(129, utlCmn.Translate("Honey", "Miel"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(130, utlCmn.Translate("Maple Products", "Produits de l'érable"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(131, utlCmn.Translate("Mushrooms", "Champignons (y compris les blancs)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(132, utlCmn.Translate("Bedding Plants", "Plantes à massif"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(133, utlCmn.Translate("Flowers and Ornamental Foliage", "Fleurs et plantes ornementales"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(134, utlCmn.Translate("Fruits and Vegetables (non-edible)", "Fruits et légumes (non comestibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(135, utlCmn.Translate("Seeds and Bulbs", "Semences et bulbes"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(136, utlCmn.Translate("Shrubs", "Arbustes"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(137, utlCmn.Translate("Sod", "Gazon"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(138, utlCmn.Translate("Trees (Cultivated Christmas)", "Arbres (de Noël cultivés)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(139, utlCmn.Translate("Trees (Fruit and Ornamental)", "Arbres fruitiers et ornementaux"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(140, utlCmn.Translate("Nuts (All)", "Noix (toutes)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(142, utlCmn.Translate("Echinacea", "Echinacée"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(144, utlCmn.Translate("Cumin", "Cumin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(147, utlCmn.Translate("Potatoes and By Products", "Pomme de terre et sous-produits"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(150, utlCmn.Translate("Deferred Bovine cattle", "Bovins, reportés"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(151, utlCmn.Translate("Deferred Bison", "Bison, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(152, utlCmn.Translate("Deferred goat", "Chèvre, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(153, utlCmn.Translate("Deferred sheep", "Mouton, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(154, utlCmn.Translate("Deferred deer", "Chevreuil, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(155, utlCmn.Translate("Deferred elk", "Wapiti, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(156, utlCmn.Translate("Deferred horse for PMU sales", "Cheval pour vente d’UJG, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(157, utlCmn.Translate("Deferred other breeding animals", "Autre animal de reproduction, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(158, utlCmn.Translate("Chervil", "Cerfeuil"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(160, utlCmn.Translate("Artichokes", "Topinambour"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(161, utlCmn.Translate("Asparagus", "Asperge"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(162, utlCmn.Translate("Beets", "Betterave"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(163, utlCmn.Translate("Bok Choi", "Pak choi"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(164, utlCmn.Translate("Broccoflower", "Brocofleur"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(165, utlCmn.Translate("Broccoli", "Borcoli"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(166, utlCmn.Translate("Brussel Sprouts", "Chou de Bruxelles"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(167, utlCmn.Translate("Cabbage", "Chou"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(168, utlCmn.Translate("Cantaloupe", "Cantaloup"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(169, utlCmn.Translate("Carrots", "Carotte"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(170, utlCmn.Translate("Cauliflower", "Chou-fleur"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(171, utlCmn.Translate("Celery", "Céleri"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(173, utlCmn.Translate("Chinese Vegetables", "Légumes chinois"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(174, utlCmn.Translate("Collards", "Chou cavalier"), "CM", "IE", True))
        ' Same English and French text as code 234 further down; lookups here go by code, so the
        ' two rows stay distinct, but anything that matched on Description would find both.
        mlstStaticList.Add(New clsGXT1163Codes(175, utlCmn.Translate("Cucumbers", "Concombre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(176, utlCmn.Translate("Eggplant", "Aubergine"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(177, utlCmn.Translate("Endive", "Endive"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(179, utlCmn.Translate("Fiddle Heads", "Crosse de fougère"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(180, utlCmn.Translate("Flowers (Edible)", "Fleurs comestibles"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(181, utlCmn.Translate("Horseradish", "Raifort"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(182, utlCmn.Translate("Kohlrabi", "Chou-rave"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(183, utlCmn.Translate("Leeks", "Poireau"), "CM", "IE", True))
        ' Same description as code 235 below; the code, not the text, tells them apart.
        mlstStaticList.Add(New clsGXT1163Codes(184, utlCmn.Translate("Lettuce", "Laitue"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(185, utlCmn.Translate("Melons", "Melon"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(186, utlCmn.Translate("Mustard Leaves", "Feuille de moutarde"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(187, utlCmn.Translate("Onions", "Oignon"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(190, utlCmn.Translate("Parsnip", "Panais"), "CM", "IE", True))
        ' Same description as code 236 below; GetByCode and GetBuiltInByCode return different rows
        ' for the two codes.
        mlstStaticList.Add(New clsGXT1163Codes(191, utlCmn.Translate("Peppers", "Poivron"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(192, utlCmn.Translate("Pumpkins", "Citrouille"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(193, utlCmn.Translate("Radish", "Radis"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(194, utlCmn.Translate("Rhubarb", "Rhubarbe"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(195, utlCmn.Translate("Arugula / Rocket", "Roquette"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(197, utlCmn.Translate("Rutabagas", "Rutabaga"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(198, utlCmn.Translate("Shallots", "Échalote"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(201, utlCmn.Translate("Spinach", "Épinard"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(202, utlCmn.Translate("Squash", "Courge"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(203, utlCmn.Translate("Sweet Corn", "Maïs sucré"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(204, utlCmn.Translate("Sweet Peas", "Gesse odorante"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(205, utlCmn.Translate("Sweet Potatoes/Yams", "Patate douce/igname"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(206, utlCmn.Translate("Swiss Chard", "Bette à carde"), "CM", "IE", True))
        ' Same description as code 237 below; keep the codes distinct when editing either row.
        mlstStaticList.Add(New clsGXT1163Codes(207, utlCmn.Translate("Tomatoes", "Tomate"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(208, utlCmn.Translate("Turnips", "Chou-navet"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(209, utlCmn.Translate("Vegetable Marrow", "Courge à moelle"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(211, utlCmn.Translate("Weeds (Edible)", "Mauvaises herbes (comestibles)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(212, utlCmn.Translate("Witloof Chicory", "Chicorée de Bruxelles"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(213, utlCmn.Translate("Zucchini", "Courgette"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(214, utlCmn.Translate("Kale", "Chou fourrager"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(221, utlCmn.Translate("Gherkins", "Cornichon épineux"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(223, utlCmn.Translate("Green Peas", "Pois vert"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(227, utlCmn.Translate("Okra", "Okra"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(230, utlCmn.Translate("Stevia", "Stevia"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(233, utlCmn.Translate("Cherry Tomatoes", "Tomate cerise"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(234, utlCmn.Translate("Cucumbers", "Concombre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(235, utlCmn.Translate("Lettuce", "Laitue"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(236, utlCmn.Translate("Peppers", "Poivron"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(237, utlCmn.Translate("Tomatoes", "Tomate"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(239, utlCmn.Translate("Pot Bellied Pigs", "Porcs pansus"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(240, utlCmn.Translate("Chinchilla", "Chinchillas"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(241, utlCmn.Translate("Fox", "Renards"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(242, utlCmn.Translate("Mink", "Visons"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(243, utlCmn.Translate("Itemized qualifying feed and protein supplements as a prepared feed sale", "Aliments et les compléments protéiques détaillées"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(244, utlCmn.Translate("Reindeer", "Rennes"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(246, utlCmn.Translate("Non-Itemized qualifying feed and protein supplements as a prepared feed sale", "Aliments et les compléments protéiques non-détaillées"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(247, utlCmn.Translate("Wild Boar", "Sangliers"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(259, utlCmn.Translate("Wood", "Bois"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(263, utlCmn.Translate("Fish Meal", "Farine de poisson"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(264, utlCmn.Translate("Forage (Including Pellets, Silage)", "Fourrage (y compris granulés et ensilage)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(267, utlCmn.Translate("Straw", "Paille"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(268, utlCmn.Translate("Sugar Beets (including Molasses)", "Betterave à sucre (et mélasse)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(269, utlCmn.Translate("Tobacco", "Tabac"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(282, utlCmn.Translate("Camelina", "Cameline"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(283, utlCmn.Translate("Niger Seed / Niger Thistle", "Graines / chardons de niger"), "CM", "IE", True))
        ' Same English and French text as code 570 further down, both with EL and E; only the code
        ' separates them.
        mlstStaticList.Add(New clsGXT1163Codes(310, utlCmn.Translate("Prepared feed purchases (Itemized )", "Achat d'aliments préparés (présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(312, utlCmn.Translate("Bees, Leaf Cutter", "Mégachile (abeille coupeuse de feuilles)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(313, utlCmn.Translate("Dogs", "Chiens"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(316, utlCmn.Translate("Horses (including hides)", "Chevaux (y compris le cuir)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(317, utlCmn.Translate("Kenaf", "Kenaf"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(318, utlCmn.Translate("Manure", "Fumier"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(319, utlCmn.Translate("Milk and Cream (cattle)", "Lait et crème (bovins)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(322, utlCmn.Translate("Pregnant Mare Urine (PMU)", "Urine de jument gravide"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(323, utlCmn.Translate("Partridge", "Perdrix"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(324, utlCmn.Translate("Quail", "Cailles"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(325, utlCmn.Translate("Taiwanese Chickens", "Poulets de Taiwan"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(326, utlCmn.Translate("Silkies", "Nègre-soies"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(327, utlCmn.Translate("Pigeons", "Pigeons"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(328, utlCmn.Translate("Wool", "Laine"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(332, utlCmn.Translate("Ducks (Including Eggs)", "Canards (y compris les oeufs)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(333, utlCmn.Translate("Geese (Including Eggs)", "Oies (y compris les oeufs)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(334, utlCmn.Translate("Turkeys", "Dindons"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(338, utlCmn.Translate("Pheasants (Including Eggs)", "Faisans (y compris les oeufs)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(341, utlCmn.Translate("Swine", "Porcs"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(342, utlCmn.Translate("Turkey Eggs", "Oeufs de dindons"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(343, utlCmn.Translate("Chicken, Eggs for consumption", "Oeufs destinés à la consommation"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(344, utlCmn.Translate("Chickens, Eggs for Hatching", "Oeuf de poule d’incubation"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(350, utlCmn.Translate("Bison (Including Hides)", "Bison (y compris le cuir)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(352, utlCmn.Translate("Deer (Including Hides)", "Chevreuils (y compris le cuir)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(353, utlCmn.Translate("Elk (Including Hides and Velvet)", "Wapitis (y compris le cuir et le velours)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(354, utlCmn.Translate("Goats (Including Milk and Hides)", "Chèvres (y compris le lait et le cuir)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(355, utlCmn.Translate("Llamas (Including Hides)", "Lamas (y compris le cuir)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(356, utlCmn.Translate("Rabbits (Including Pelts)", "Lapins (y compris les peaux)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(366, utlCmn.Translate("Chickens", "Poulets"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(367, utlCmn.Translate("Donkey / Mules", "Ânes/mules"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(369, utlCmn.Translate("Groundhogs / Hedgehogs", "Marmottes/hérissons"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(370, utlCmn.Translate("Alpaca", "Alpaga"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(371, utlCmn.Translate("Ostriches", "Autruches"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(372, utlCmn.Translate("Rheas", "Nandous"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(373, utlCmn.Translate("Emus", "Émeu"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(374, utlCmn.Translate("Bees, Honey", "Abeilles domestiques"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(375, utlCmn.Translate("Bee By-Products", "Abeilles et productions apicoles"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(376, utlCmn.Translate("Pollination Services Fee", "Frais de pollinisation"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(377, utlCmn.Translate("Fireweed", "Épilobes à feuilles étroites"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(378, utlCmn.Translate("Lemon Balm", "Mélisse"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(379, utlCmn.Translate("Lavender", "Lavande"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(380, utlCmn.Translate("Gingko biloba", "Gingko biloba"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(381, utlCmn.Translate("St. Johns Wort", "Millepertius"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(401, utlCmn.Translate("Crop/Hail Insurance", "Assurance-récolte/grêle"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(402, utlCmn.Translate("Crop/Hail Insurance - edible horticulture crops", "Assurance-récolte/grêle - horticulture légumière et fruitière"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(406, utlCmn.Translate("Insurance proceeds for allowable expense items", "Produits d'assurance pour des éléments de dépenses admissibles"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(410, utlCmn.Translate("Market Revenue Insurance - grains, oilseeds and special crops", "Régime d'assurance-revenu brut (RARB) -  céréales, oléagineux et cultures spéciales"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(411, utlCmn.Translate("Market Revenue Insurance - edible horticulture crops", "Régime d'assurance-revenu brut (RARB) - horticulture légumière et fruitière"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(412, utlCmn.Translate("Livestock feed insurance program", "Programme d'assurance concernant les aliments du bétail"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(418, utlCmn.Translate("Waterfowl/Wildlife Damage Compensation - grains, oilseeds and special crops", "Programme d'indemnisation pour les dégâts causés par la sauvagine et la faune sauvage - céréales, oléagineux et cultures spéciales"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(419, utlCmn.Translate("Waterfowl/Wildlife Damage Compensation - horticulture", "Programme d'indemnisation pour les dégâts causés par la sauvagine et la faune sauvage - produits horticoles"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(420, utlCmn.Translate("Canadian Farm Families Options Program (Options)", "Programme canadien d'options pour les familles agricoles (Options)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(421, utlCmn.Translate("CAIS Inventory Transition Initiative (CITI)", "Initiative de transition du PCSRA pour l'évaluation des stocks (ITES)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(425, utlCmn.Translate("Waterfowl/Wildlife Damage Compensation - other commodities", "Programme d'indemnisation pour les dégâts causés par la sauvagine et la faune sauvage - autres produits"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(426, utlCmn.Translate("Cost of Production Payment", "Paiement des coûts de production"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(427, utlCmn.Translate("Transitional Financial Assistance Program (TFA)", "Programme d'aide financière de transition"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(435, utlCmn.Translate("Dairy Subsidies", "Subventions laitières"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(441, utlCmn.Translate("Ontario Inventory Transition Payment", "Paiement ontarien relatif à l'évaluation des stocks (POES)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(463, utlCmn.Translate("Crop/Hail Insurance - other commodities including livestock", "Assurance-récolte/grêle - autres produits, y compris le bétail"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(466, utlCmn.Translate("Green Plan - permanent cover practices", "Plan vert, programme agricole - couverture végétale permanente"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(468, utlCmn.Translate("Bovine Spongiform Encephalopathy (BSE) Recovery program", "Programme national de redressement de l'encéphalopathie spongiforme bovine (ESB)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(469, utlCmn.Translate("Canadian Food Inspection Agency (CFIA) Compensation for non-supply managed commodities", "Indemnité de l'Agence canadienne d'inspection des aliments (ACIA) pour les produits non soumis à la gestion de l'offre"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(470, utlCmn.Translate("Crop/Hail Insurance - non-edible horticulture crops", "Assurance-récolte/grêle - horticulture ornementale"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(471, utlCmn.Translate("Ontario Grain and Oilseed Program Payment", "Programme ontarien de subvention des céréals et des graines oléagineuses"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(473, utlCmn.Translate("Cover Crop Protection Program", "Programme de cultures de couverture"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(474, utlCmn.Translate("Market Revenue Insurance - non-edible Horticulture Crops", "Régime d'assurance-revenu brut (RARB) - horticulture ornementale"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(475, utlCmn.Translate("Ontario Edible Horticulture Crop Payment", "Paiement de production d'horticulture comestible de l'Ontario"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(478, utlCmn.Translate("Industry Transition Production Assistance Program", "Fonds de secours visant l'industrie en transition"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(479, utlCmn.Translate("Canadian Food Inspection Agency (CFIA) Compensation for supply managed commodities", "Indemnité de l'ACIA pour les produits soumis à la gestion de l'offre"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(480, utlCmn.Translate("Manitoba Feeder Assistance Program", "Programme d'aide aux éleveurs de bovins d'engraissement du Manitoba"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(481, utlCmn.Translate("Manitoba Slaughter Deficiency Program", "Programme relatif aux manque d'abattoirs au Manitoba"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(482, utlCmn.Translate("Feeder Calf Set-Aside Program (all provinces)", "Programme de retrait des veaux d'engraissement (toutes les provinces)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(483, utlCmn.Translate("Fed Cattle Market Adjustment Program (all provinces)", "Programme de retrait des bovins gras (toutes les provinces)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(484, utlCmn.Translate("FIP (Farm Income Payment) General", "Paiements relatifs au revenu agricole (généralités)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(485, utlCmn.Translate("FIP (Farm Income Payment) Direct", "Paiements relatifs au revenu agricole (direct)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(486, utlCmn.Translate("Grains and Oilseeds Payment Program (GOPP)", "Programme de paiements pour les producteurs de céréales et d'oléagineux"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(487, utlCmn.Translate("Nova Scotia Ruminant Industry Support Program", "Programme d'aide au secteur des ruminants (Nouvelle-Écosse)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(488, utlCmn.Translate("Manitoba Other Ruminant Industry Transitional Program", "Programme d'aide transitoire au secteur des ruminants autres que bovins (Manitoba)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(489, utlCmn.Translate("Manitoba Drought Assistance Program", "Programme d'aide aux éleveurs Manitobains victimes de la sécheresse"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(491, utlCmn.Translate("Nova Scotia Modified BSE Recovery Program", "Programme modifié de la Nouvelle-Écosse pour le redressement de l'industrie bovine dans le sillage de l'ESB"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(492, utlCmn.Translate("Manitoba Cull Cow Program", "Programme relatif aux vaches de réforme du Manitoba"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(493, utlCmn.Translate("Saskatchewan Herd Retention Program", "Programme de maintien de cheptel de la Saskatchewan"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(494, utlCmn.Translate("Saskatchewan Cull Animal Program", "Programme relatif aux animaux de réforme de la Saskatchewan"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(495, utlCmn.Translate("Alberta Spring Price Endorsement", "Prix garantis par l'Alberta au printemps"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(498, utlCmn.Translate("Transitional Industry Support Payment (TISP)", "Programme d'aide transitoire à l'industrie (PATI)"), "CM", "I", True))
        ' Passes False as the last argument, unlike the program rows immediately around it.
        mlstStaticList.Add(New clsGXT1163Codes(499, utlCmn.Translate("Production Insurance (PI) Premium Adjustment", "Rajustement des primes de l'assurance-production (AP)"), "CM", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(551, utlCmn.Translate("Ontario Juice Grape Transition Program", "Programme d'aide à la réorientation des producteurs de raisin à jus de l'Ontario"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(552, utlCmn.Translate("Ontario Special Beekeepers Fund", "Fonds ontarien d'aide spéciale aux apiculteurs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(553, utlCmn.Translate("Ontario Cost Recognition Top-Up", "Programme ontarien de soutien au titre des coûts"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(554, utlCmn.Translate("Nova Scotia Margin Enhancement Program", "Programme d'amélioration de la marge (Nouvelle-Écosse)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(555, utlCmn.Translate("Nova Scotia Hog Transition Program", "Fonds de transition venant en aide aux producteurs du secteur porcin (Nouvelle-Écosse)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(556, utlCmn.Translate("Manitoba Farmland School Tax Rebate Program", "Remboursement de la taxe scolaire applicable aux terres agricoles (Manitoba)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(557, utlCmn.Translate("Alternate Land Use Services (ALUS)", "Service d'utilisation plus rationnelle des terres (ALUS)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(558, utlCmn.Translate("Management Training Credit", "Crédit de formation en gestion"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(559, utlCmn.Translate("Young Farmer Rebate", "Programme d'allégement des taux d'intérêt destiné aux jeunes agriculteurs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(560, utlCmn.Translate("Special Farm Assistance", "Aide spéciale aux agriculteurs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(561, utlCmn.Translate("Canadian Agricultural Skills Service (CASS)", "Service canadien de développement des compétences en agriculture (SCDCA)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(562, utlCmn.Translate("Canadian Farm Business Advisory Service", "Services-conseils aux exploitations agricoles canadiennes (SCEAC)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(563, utlCmn.Translate("Canada-Manitoba Farm Stewardship Program", "Programme de gérance agroenvironnementale Canada-Manitoba (PGACM)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(564, utlCmn.Translate("Manitoba Assiniboine Valley Producers Flood Assistance Program", "Programme d'aide aux producteurs de la Vallée de la rivière Assiniboine en cas d'inondation (Manitoba)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(565, utlCmn.Translate("Ontario Risk Management Program", "Programme de gestion des risques de l'Ontario"), "CM", "I", True))
        ' Duplicates the description of code 310 above; a new row with this text must still take
        ' its own unused code to keep codes unique.
        mlstStaticList.Add(New clsGXT1163Codes(570, utlCmn.Translate("Prepared feed purchases (Itemized )", "Achat d'aliments préparés (présentés)"), "EL", "E", True))
        ' Same text as code 574 below; the two rows differ only by code.
        mlstStaticList.Add(New clsGXT1163Codes(571, utlCmn.Translate("Prepared feed purchases (Non-Itemized )", "Achat d'aliments préparés (-non-présentés)"), "EL", "E", True))
        ' Same text as code 577 below; the two rows differ only by code.
        mlstStaticList.Add(New clsGXT1163Codes(572, utlCmn.Translate("Custom feeding expense (Itemized )", "Dépenses d'engraissement à façon (présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(573, utlCmn.Translate("Custom feeding expense (Non-Itemized )", "Dépenses d'engraissement à façon (-non-présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(574, utlCmn.Translate("Prepared feed purchases (Non-Itemized )", "Achat d'aliments préparés (-non-présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(575, utlCmn.Translate("Point of Sale Adjustments", "Rajustements du point de vente"), "CM", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(576, utlCmn.Translate("Other charges itemized", "Autres frais détaillés"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(577, utlCmn.Translate("Custom feeding expense (Itemized )", "Dépenses d'engraissement à façon (présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(578, utlCmn.Translate("New Brunswick Honey Bee Revitalization Initiative", "Initiative de revitalisation des abeilles à miel du Nouveau-Brunswick"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(579, utlCmn.Translate("Circovirus Inoculation Program (CIP)", "Programme de vaccination contre le circovirus"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(580, utlCmn.Translate("Alberta Farm Recovery Plan", "Alberta Farm Recovery Plan"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(581, utlCmn.Translate("Ontario Cattle, Hog & Horticulture Payment", "Paiement ontarien aux horticulteurs et aux éleveurs de bovins et de porcs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(582, utlCmn.Translate("Cull Breeding Swine Program", "Programme de réforme des porcs reproducteurs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(583, utlCmn.Translate("Orchard and Vineyards Transition Program", "Programme de transition des vergers et vignobles"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(584, utlCmn.Translate("Manitoba Ruminant Assistance Program", "Programme d’aide manitobain pour les ruminants"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(585, utlCmn.Translate("Nova Scotia Transitional Assistance Program for Ruminant Livestock and Hogs", "Programme d'aide transitoire de la Nouvelle-Écosse pour les ruminants, le bétail, et les porcs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(587, utlCmn.Translate("CFIA payments - Non-Allowable Commodities", "Paiements versés par canadienne d'inspection des aliments (ACIA) pour des produits non admissibles"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(588, utlCmn.Translate("CFIA Payments - Other Amounts", "Paiements versés par canadienne d'inspection des aliments (ACIA) pour d'autres montants"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(589, utlCmn.Translate("Chicken eggs (Non-Supply Managed)", "Oeufs de poules (non soumis à la gestion de l’offre)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(590, utlCmn.Translate("Chickens, (Non-Supply Managed)", "Poulets (non soumis à la gestion de l'offre)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(591, utlCmn.Translate("Turkeys (Non-Supply Managed)", "Dindons (non soumis à la gestion de l'offre)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(592, utlCmn.Translate("Milk and cream (Non-Supply Managed)", "Lait et crème (non soumis à la gestion de l’offre)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(593, utlCmn.Translate("Saskatchewan Cattle and Hog Support Program", "Programme de soutien des éleveurs de bovins et de porcs de la Saskatchewan"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(594, utlCmn.Translate("Manitoba Livestock Feed Assistance Program", "Programme d'aide à l'achat d'aliments du bétail du Manitoba"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(595, utlCmn.Translate("Manitoba Forage Restoration Assistance Program", "Programme manitobain d'aide à la restauration de l'affouragement"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(596, utlCmn.Translate("BC Bovine Tuberculosis Assistance Program", "Programme d'indemnisation des éleveurs d'animaux atteints de tuberculose de la Colombie-Britannique"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(597, utlCmn.Translate("Manitoba Forage Assistance Program (MFAP)", "Programme manitobain d'aide à l'affouragement (PMAA)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(598, utlCmn.Translate("PEI Potato Assistance Program", "Programme d'aide aux producteurs de pommes de terre de l'Île-du-Prince-Édouard"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(599, utlCmn.Translate("Canada-Alberta Seed Potato Assistance Program", "Programme d'aide à la production de pommes de terre de semence Canada-Alberta"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(600, utlCmn.Translate("Plum Pox Eradication", "Éradication de la sharka"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(601, utlCmn.Translate("SK Farm and Ranch Water Infrastructure Program (FRWIP)", "Programme d'infrastructures hydrauliques pour les fermes et les élevages de la Saskatchewan (PIHFE)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(602, utlCmn.Translate("Ontario Duponchelia Assistance", "Aide pour la lutte contre le Duponchelia en Ontario"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(604, utlCmn.Translate("New Brunswick Honey Bee Revitalization Initiative (provincial payment)", "Initiative de revitalisation des abeilles à miel du Nouveau-Brunswick (paiement provincial)"), "CM", "I", True))
        ' Another program row passing False as the last argument, like code 499 above.
        mlstStaticList.Add(New clsGXT1163Codes(606, utlCmn.Translate("Tobacco Transition Program", "Programme de transition pour les producteurs de tabac"), "CM", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(607, utlCmn.Translate("Hog Farm Transition Program", "Programme de transition pour les exploitations porcines (PTEP)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(608, utlCmn.Translate("Canada-Alberta Pasture Recovery Initiative (CAPRI)", "Initiative Canada-Alberta de rétablissement des pâturages"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(609, utlCmn.Translate("Manitoba Interlake Unseeded Land Restoration Program", "Programme de rétablissement des terres non ensemencées d'Entre les Lacs au MB Manitoba"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(610, utlCmn.Translate("Canada-Alberta Excess Moisture Initiative", "Initiative Canada-Alberta d'aide pour les pertes causées par l'excès d'eau"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(611, utlCmn.Translate("2010 Canada-Manitoba Excess Moisture Assistance Program", "Programme Canada-Manitoba d'aide pour les pertes causées par l'excès d'eau 2010"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(612, utlCmn.Translate("Canada-Saskatchewan Excess Moisture Program", "Programme Canada-Saskatchewan d'aide pour les pertes causées par l'excès d'eau"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(613, utlCmn.Translate("Canada-Saskatchewan Pasture Recovery Initiative (CSPRI)", "Initiative Canada-Saskatchewan de rétablissement des pâturages"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(614, utlCmn.Translate("Ontario Tornado Assistance Initiative", "L'initiative ontarienne d'aide aux producteurs touchés par la tornade"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(615, utlCmn.Translate("New Brunswick Potato Storage Assistance program", "Programme d'aide à l'entreprosage des pommes de terre du Nouveau-Brunswick"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(616, utlCmn.Translate("Saskatchewan Feed and Forage Program", "Programme d'aide pour le fourrage et l'alimentation au Saskatchewan"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(617, utlCmn.Translate("Canada-Manitoba Feed and Transportation Assistance Initiative", "Initiative Canada-Manitoba d'aide aux producteurs pour les coûts liés à l'alimentation du bétail et au transport"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(618, utlCmn.Translate("Canada-Alberta Feed Transportation Assistance Initiative (CAFTAI)", "Initiative Canada-Alberta d'aide aux producteurs pour le transport de bétail et d'aliments pour le bétail"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(619, utlCmn.Translate("Saskatchewan Crop Insurance Premium Adjustment", "Rajustement de la prime de l’assurance-récolte (Saskatchewan)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(620, utlCmn.Translate("Alberta Livestock Price Insurance Program (CPIP, HPIP)", "Programmes d’assurance des prix du bétail de l’Alberta (PAPB, PAPP)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(621, utlCmn.Translate("Canada-Manitoba Avian Influenza Assistance Initiative", "Programme d’aide 2011 du Manitoba pour lutter contre l’influenza aviaire"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(622, utlCmn.Translate("Shoal Lakes Agriculture Flooding Assistance Program (allowable income)", "Programme d’aide aux producteurs agricoles touchés par les inondations dans la région des lacs Shoal (revenus admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(623, utlCmn.Translate("Manitoba Flood: Building and Action Recovery Program (allowable income)", "Plan d’action de relance et de reconstruction consécutif aux inondations du Manitoba (revenus admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(624, utlCmn.Translate("Canada-British Columbia Excess Moisture Initiative", "Initiative Canada-Colombie-Britannique de lutte contre l’excès d’humidité"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(625, utlCmn.Translate("Canada-British Columbia Feed Assistance and Pasture Restoration Initiative", "Initiative Canada-Colombie-Britannique d’aide à l’alimentation des animaux et de rétablissement des pâturages"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(626, utlCmn.Translate("2011 Manitoba AgriRecovery Program (allowable income)", "Programme Agri-relance 2011 pour le Manitoba (revenus admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(627, utlCmn.Translate("Other AgriRecovery Program (allowable income)**", "Autres programmes d’Agri-relance (revenus admissibles)**"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(628, utlCmn.Translate("Manitoba Spring Blizzard Livestock Mortalities Assistance Program", "Programme d’aide du Manitoba en cas de décès d’animaux causés par le blizzard printanier"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(629, utlCmn.Translate("Shoal Lakes Agriculture Flooding Assistance Program (non-allowable income)", "Programme d’aide aux producteurs agricoles touché par les inondations dans la région des lacs Shoal (revenus non admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(630, utlCmn.Translate("2011 Manitoba AgriRecovery Program (non-allowable income)", "Programme Agri-relance 2012 pour le Manitoba (revenus non admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(631, utlCmn.Translate("Manitoba Flood: Building and Action Recovery Program (non-allowable income)", "Plan d’action de relance et de reconstruction consécutif aux inondations du Manitoba (revenus non admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(632, utlCmn.Translate("Other AgriRecovery Program (non-allowable income)**", "Autres programmes d’Agri-relance (revenus non admissibles)**"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(658, utlCmn.Translate("Canada-Alberta Salmonella Enteritidis Initiative", "Canada-Alberta Salmonella Enteritidis Initiative"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(659, utlCmn.Translate("Canada-New Brunswick Excess Moisture Initiative", "Canada-New Brunswick Excess Moisture Initiative"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(660, utlCmn.Translate("2011 Canada-Manitoba Forage Shortfall and Restoration Assistance Initiative", "Initiative Canada-Manitoba d’aide à la pénurie et à la restauration de l’affouragement"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(706, utlCmn.Translate("Cattle, Cows and Bulls", "Vaches et taureaux"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(712, utlCmn.Translate("Semen and Embryos", "Semence et embryon"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(719, utlCmn.Translate("Cattle, Calves", "Bovin, veau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(720, utlCmn.Translate("Cattle, Fat / Slaughter", "Bovin d’abattage"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(721, utlCmn.Translate("Cattle, Feeder", "Bovin d’engraissement"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(722, utlCmn.Translate("Cattle, Purebred Breeding", "Bovin pure race de reproduction"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(723, utlCmn.Translate("Sheep, Lambs", "Mouton, agneau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(734, utlCmn.Translate("Sheep Ewes and Rams", "Mouton, brebis et bélier"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(764, utlCmn.Translate("Elk Velvet", "Velours de wapitis"), "CM", "I", True))
        ' From here the codes move into the 95xx to 99xx range, and the second text code takes the
        ' OI, EL, NL and FA values instead of CM; ascending order is kept.
        mlstStaticList.Add(New clsGXT1163Codes(9540, utlCmn.Translate("Other Program Payments", "Autres paiements provenant de programmes"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9544, utlCmn.Translate("BRM and disaster assistance program payments", "GRE et programme d'aide en cas de catasrophe"), "OI", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(9574, utlCmn.Translate("Resales, Rebates, GST/HST for Eligible Expenses", "Reventes, remises, TPS/TVH pour dépenses admissibles"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9575, utlCmn.Translate("Rebates, GST/HST for Non-Eligible Expenses", "Reventes, remises, TPS/TVH pour dépenses non admissibles et récupération de la déduction pour amortissement (DPA)"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9600, utlCmn.Translate("Other (Specify):", "Autres (précisez)"), "OI", "I", False))
        ' Same English and French text as code 9798 further down, which uses NL and E instead of
        ' OI and I.
        mlstStaticList.Add(New clsGXT1163Codes(9601, utlCmn.Translate("Agricultural Contract Work", "Travail agricole à contrat"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9605, utlCmn.Translate("Patronage Dividends", "Ristournes"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9607, utlCmn.Translate("Interest", "Intérêts"), "OI", "I", False))
        ' Same text as code 9826 further down, which uses NL and E instead of OI and I.
        mlstStaticList.Add(New clsGXT1163Codes(9610, utlCmn.Translate("Gravel", "Gravier"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9611, utlCmn.Translate("Trucking (farm-related only)", "Commionnage (lié à l'agriculture seulement)"), "OI", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(9612, utlCmn.Translate("Resales of Commodities Purchased", "Reventes de produits achetés"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9613, utlCmn.Translate("Leases (gas, oil well, surface, etc)", "Contrat-location (gaz, puits de pétrole, baux de surface, etc.)"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9614, utlCmn.Translate("Machine rental", "Louage de machinerie"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9661, utlCmn.Translate("Containers, Twine, Baling Wire", "Contenants et ficelles"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9662, utlCmn.Translate("Fertilizer and Lime", "Engrais et chaux"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9663, utlCmn.Translate("Pesticides", "Pesticides"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9665, utlCmn.Translate("Insurance Premiums (crop)", "Primes d'assurance-récolte"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9713, utlCmn.Translate("Veterinary Fees, Medicine, A.I. Fees", "Honoraires de vétérinaire, médicaments et frais d'insémination artificielle"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9714, utlCmn.Translate("Minerals and Salts", "Minéraux et sel"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9760, utlCmn.Translate("Machinery (Repairs, Licences, Insurance)", "Machinerie (réparations, permis, assurances)"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9764, utlCmn.Translate("Machinery (Gasoline, Diesel Fuel, Oil)", "Machinerie (essence, carburant diesel, huile)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9765, utlCmn.Translate("Machinery Lease/rental", "Contrat-location de machinerie"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9792, utlCmn.Translate("Advertising and marketing costs", "Publicité et marketing"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9795, utlCmn.Translate("Building and Fence Repairs", "Réparations de bâtiments ou de clôtures"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9796, utlCmn.Translate("Land Clearing and Draining", "Défrichage et drainage de terrains"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9798, utlCmn.Translate("Agricultural Contract Work", "Travail agricole à contrat"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9799, utlCmn.Translate("Electricity", "Électricité"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9801, utlCmn.Translate("Freight and Shipping", "Transport et envoi"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9802, utlCmn.Translate("Heating Fuel", "Chauffage"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9804, utlCmn.Translate("Other insurance premiums", "Autres assurances"), "NL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9805, utlCmn.Translate("Interest (Real Estate Mortgage, Other)", "Intérêts (hypothèque, immobilière et autres)"), "NL", "IE", False))
        mlstStaticList.Add(New clsGXT1163Codes(9807, utlCmn.Translate("Memberships/subscription fees", "Cotisations de membre de abonnements"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9808, utlCmn.Translate("Office expenses", "Frais de bureau"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9809, utlCmn.Translate("Legal and Accounting fees", "Frais comptables et juridiques"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9810, utlCmn.Translate("Property Taxes", "Impôts fonciers"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9811, utlCmn.Translate("Rent (Land, Buildings, Pastures)", "Loyer (terrains, bâtiments, pâturages)"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9815, utlCmn.Translate("Arm's length salaries", "Salaires versés à des personnes sans lien de dépendence"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9816, utlCmn.Translate("Non-arm's length salaries", "Salaires versés à des personnes avec lien de dépendence"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9819, utlCmn.Translate("Motor Vehicle Expenses", "Dépenses relatives aux véhicules à moteur"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9820, utlCmn.Translate("Small Tools", "Petit outillage"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9821, utlCmn.Translate("Soil Testing", "Analyse des sols"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9822, utlCmn.Translate("Storage/Drying", "Entreposage et séchage"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9823, utlCmn.Translate("Licenses/Permits", "Licences et permis"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9824, utlCmn.Translate("Telephone", "Téléphone"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9825, utlCmn.Translate("Quota rental (tobacco, dairy)", "Location de contingents (tabac, lait)"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9826, utlCmn.Translate("Gravel", "Gravier"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9827, utlCmn.Translate("Purchases of commodities resold", "Achats de produits revendus"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9829, utlCmn.Translate("Motor vehicle interest and leasing costs", "Intérêts et frais de location d'un véhicule à moteur"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9830, utlCmn.Translate("Prepared feed purchases (Ontario)", "Achat d'aliments préparés (Ontario)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9836, utlCmn.Translate("Commissions and levies", "Commissions et redevances"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9896, utlCmn.Translate("Other (Specify):", "Autres (précisez)"), "NL", "E", False))
        ' Several FA and NL rows from here down pass an empty string as the fourth argument, among
        ' them 9934, 9935, 9937, 9938, 9940 to 9946 and 9959 to 9969.
        mlstStaticList.Add(New clsGXT1163Codes(9934, utlCmn.Translate("Adjustment to business-use-of-home expense", "Rajustement des frais d'utilisation de votre résidence aux fins de l'entreprise"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9935, utlCmn.Translate("Allowance on Eligible Capital Property", "Déduction annuelle pour les immobilisations admissibles"), "NL", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9936, utlCmn.Translate("Capital Cost Allowance", "Déduction pour amortissement"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9937, utlCmn.Translate("Mandatory Inventory Adjustments/prior year", "Rajustement obligatoire de l'inventaire - année précédente"), "NL", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9938, utlCmn.Translate("Optional Inventory Adjustments/prior year", "Rajustement facultaif de l'inventaire - année précédente"), "NL", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9940, utlCmn.Translate("Other Deductions", "Autres montants à déduire"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9941, utlCmn.Translate("Optional Inventory Adjustments/current year", "Rajustement facultatif de l'inventaire - année courante"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9942, utlCmn.Translate("Mandatory Inventory Adjustments/currnet year", "Rajustement obligatoire de l'inventaire - année courante"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9944, utlCmn.Translate("Net Farming Income (Loss) After Adjustments", "Revenu net (perte nette) après rajustements"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9946, utlCmn.Translate("Net Income From Tax Return", "Revenu net (perte nette) agricole"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9953, utlCmn.Translate("Private insurance premiums for allowable commodities", "Prime d'assurance privée pour produits admissable privée pour produits admissible"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9959, utlCmn.Translate("Gross Farming Income", "Revenu agricole brut"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9968, utlCmn.Translate("Total Farming Expenses", "Moins - Dépenses"), "FA", "", False))
        ' Last row; the list is complete once this Add runs and reaches callers through the field,
        ' since this Sub returns nothing.
        mlstStaticList.Add(New clsGXT1163Codes(9969, utlCmn.Translate("Net Farming Income (Loss) Before Adjustments", "Revenu net (perte nette) avant rajustments"), "FA", "", False))

    End Sub


End Class
