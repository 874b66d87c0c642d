' Reads and writes rows of the [T1163Codes] table through the one connection held by
' glbConnections, building every SQL statement as text with values formatted by DbString. It also
' keeps an in-memory catalogue of code entries, built on first use, that can be copied into the
' table on demand. Every object-returning read goes through GetSelectString and GetDataReader and
' then MapToObject, so the column order in the select and the ordinals in MapToObject must agree.
' Update and the delete methods find rows by T1163CodeID alone. GetIDFromStaticByCodeAndInsert
' joins the parts: it looks a code up in the table first and, failing that, inserts the matching
' catalogue entry.
Namespace AEDB
''' <summary>
''' Every member is Shared and the class holds no per-instance state, so callers use the class name
''' directly. The one catalogue in mlstStaticList is common to every caller in the process. Because
''' the class is Friend, it can only be reached from inside the same assembly.
''' </summary>
Friend Class prvGXT1163Codes

#Region "Class Variables"
    ''' <summary>
    ''' Catalogue cache. It stays Nothing until GetStaticList or GetStaticListIncomeExpense first
    ''' runs, and then holds the list LoadStaticList built. GetStaticList hands out this same list
    ''' object, so anything a caller adds, removes or edits on it is seen by every later caller,
    ''' including the lookup in GetIDFromStaticByCodeAndInsert.
    ''' </summary>
    Private Shared mlstStaticList As List(Of clsGXT1163Codes)
#End Region

#Region "Insert"
    ''' <summary>
    ''' Builds one INSERT that names all seven columns, runs it on the shared connection and returns
    ''' whatever Execute reports; QuickInsert treats a positive value as success. obj is passed
    ''' ByRef and its ID properties are set before the SQL is built, so the caller's object keeps
    ''' any GUIDs assigned here. That is why GetIDFromStaticByCodeAndInsert can read T1163CodeID
    ''' back after inserting.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXT1163Codes) As Integer

        Dim intReturnValue As Integer
        ' Only empty IDs are replaced, and a caller that set RowID or T1163CodeID beforehand keeps
        ' its own value. In VB, comparing a string with String.Empty also counts Nothing as equal,
        ' so an ID that is Nothing gets a new GUID too.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
        ' The two IDs come from separate GetGuid calls, so a new row gets its own RowID and
        ' T1163CodeID. Update, Delete, Exists and GetByKey find the row by T1163CodeID, while
        ' GetByRowID searches by RowID.
        If obj.T1163CodeID = String.Empty Then obj.T1163CodeID = glbConnections.Connection.GetGuid
        Dim strSql As String
        ' The column list and the VALUES list must stay in the same order and have the same count,
        ' seven each. A new column has to be added in both places here, and also in
        ' GetSelectString, MapToObject and, if it can be edited, Update.
        strSql = "INSERT INTO [T1163Codes] ("
        strSql &= "[RowID],"
        strSql &= "[T1163CodeID],"
        strSql &= "[Code],"
        strSql &= "[Description],"
        strSql &= "[ReportSection],"
        strSql &= "[AccountType],"
        strSql &= "[ShowOnAgriStabilitySupplementary]) VALUES ("
        ' Each value, the last one included, goes through DbString, which produces the literal
        ' text placed into the statement. The closing parenthesis and semicolon are added after
        ' the seventh value.
        strSql &= DbString(obj.RowID) & ","
        strSql &= DbString(obj.T1163CodeID) & ","
        strSql &= DbString(obj.Code) & ","
        strSql &= DbString(obj.Description) & ","
        strSql &= DbString(obj.ReportSection) & ","
        strSql &= DbString(obj.AccountType) & ","
        strSql &= DbString(obj.ShowOnAgriStabilitySupplementary) & ");"
        ' Execute's result goes straight back to the caller and is not checked here. QuickInsert
        ' is where a non-positive result is turned into Nothing.
        intReturnValue = glbConnections.Connection.Execute(strSql)
        Return intReturnValue
    End Function
#End Region

#Region "Update"
    ''' <summary>
    ''' Rewrites the five data columns of the row whose T1163CodeID equals obj's and leaves RowID
    ''' and T1163CodeID as they are. If no row has that key, the statement still runs and the method
    ''' returns whatever Execute reports for that case; nothing here raises an error.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXT1163Codes) As Integer
        Dim intReturnValue As Integer
        Dim strSql As String = "UPDATE [T1163Codes] SET "
        strSql &= "[Code] = " & DbString(obj.Code) & ","
        strSql &= "[Description] = " & DbString(obj.Description) & ","
        strSql &= "[ReportSection] = " & DbString(obj.ReportSection) & ","
        strSql &= "[AccountType] = " & DbString(obj.AccountType) & ","
        ' The last SET item has no trailing comma because GetPkWhereClause starts with its own
        ' space and WHERE keyword. The finished text reads ...[ShowOnAgriStabilitySupplementary] =
        ' value WHERE [T1163CodeID] = id.
        strSql &= "[ShowOnAgriStabilitySupplementary] = " & DbString(obj.ShowOnAgriStabilitySupplementary)
        strSql &= prvGXT1163Codes.GetPkWhereClause(obj)
        intReturnValue = glbConnections.Connection.Execute(strSql)
        Return intReturnValue
    End Function
#End Region

#Region "GetSelectString"
    ''' <summary>
    ''' Builds a row-limited select by reusing the unlimited one. The two-argument overload always
    ''' starts its result with SELECT and a space, which is seven characters, so Substring(7)
    ''' removes exactly that prefix and the rest follows SELECT TOP(n). For intRows 10 the result
    ''' reads SELECT TOP(&lt;DbString of 10&gt;) [RowID], ... FROM [T1163Codes], then any WHERE and
    ''' ORDER BY. If the other overload's opening text changes, this offset breaks.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, _
                    ByVal strOrderBy As String, _
                    ByVal intRows As Integer) As String
        ' The call has two arguments, so it resolves to the other overload, and the filter and
        ' ordering logic stays in one place.
        Dim strSql As String = prvGXT1163Codes.GetSelectString(strWhere, strOrderBy)
        strSql = "SELECT TOP(" & DbString(intRows) & ") " & strSql.Substring(7)
        Return strSql
    End Function

    ''' <summary>
    ''' This is the only place that lists the columns for the reads in this class, and MapToObject
    ''' reads them by position 0 to 6 in exactly this order. strWhere and strOrderBy are pasted in
    ''' as raw SQL without their keywords; WHERE and ORDER BY are added here only when the argument
    ''' is not empty. Len returns 0 for Nothing as well as for an empty string, so either value
    ''' means no filter or no ordering.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, _
                    ByVal strOrderBy As String) As String
        Dim strSql As String = "SELECT "
        strSql &= "[RowID], [T1163CodeID], [Code], [Description], [ReportSection], [AccountType], [ShowOnAgriStabilitySupplementary] "
        strSql &= "FROM [T1163Codes]"
        If Len(strWhere) > 0 Then
            strSql &= " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSql &= " ORDER BY " & strOrderBy
        End If
        Return strSql
    End Function
#End Region

#Region "Exists"
    ''' <summary>
    ''' Counts the rows whose T1163CodeID equals the argument and returns True when there is at
    ''' least one. Unlike GetByKey, an empty ID is not caught early; it is formatted and sent as an
    ''' ordinary comparison.
    ''' </summary>
    Public Shared Function Exists(ByVal strT1163CodeID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[T1163CodeID] = " & DbString(strT1163CodeID)
        Return Count(strWhere) > 0
    End Function
#End Region

#Region "Count"
    ''' <summary>
    ''' Passes the bracketed table name and the caller's raw filter text to the connection's Count.
    ''' Exists and CountAll show the filter is given without the WHERE keyword, and CountAll passes
    ''' an empty filter to count every row.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[T1163Codes]", strWhere)
    End Function
#End Region

#Region "GetPkWhereClause"
    ''' <summary>
    ''' Update uses this to target one row, and the key is T1163CodeID only, not RowID. The leading
    ''' space lets the result be appended straight after the SET list.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXT1163Codes) As String
        Dim strSql As String = " WHERE "
        strSql &= "[T1163CodeID] = " & DbString(obj.T1163CodeID)
        Return strSql
    End Function
#End Region

#Region "GetDataReader"
    ''' <summary>
    ''' Returns an open reader over all seven columns. The caller owns it and must Close it, as
    ''' every list builder in this class does after its read loop.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, _
                       ByVal strOrderBy As String) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Same as the two-argument form, but the TOP-prefixed select caps the number of rows.
    ''' GetTopList is its caller here.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, _
                       ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function
#End Region

#Region "GetDataSet"
    ''' <summary>
    ''' Loads the whole result into a DataSet in one call to the connection, with no mapping to
    ''' objects. Column names and order come from GetSelectString.
    ''' </summary>
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function
#End Region

#Region "MapToObject"
    ''' <summary>
    ''' Creates a new object for each row and fills its seven fields from the reader by position, 0
    ''' for RowID through 6 for ShowOnAgriStabilitySupplementary. These positions depend on
    ''' GetSelectString's column order; if the select is reordered without renumbering here, values
    ''' land in the wrong fields. The reader must already be on a row, which the callers' While
    ''' rdr.Read loops ensure.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXT1163Codes
        Dim tmpObj As New clsGXT1163Codes
        With rdr
            .MapValue(tmpObj.RowID, 0)
            .MapValue(tmpObj.T1163CodeID, 1)
            .MapValue(tmpObj.Code, 2)
            .MapValue(tmpObj.Description, 3)
            .MapValue(tmpObj.ReportSection, 4)
            .MapValue(tmpObj.AccountType, 5)
            .MapValue(tmpObj.ShowOnAgriStabilitySupplementary, 6)
        End With
        Return tmpObj
    End Function
#End Region

#Region "QuickInsert"
    ''' <summary>
    ''' Inserts obj only when its own IsValidForInsertUpdateGen check passes; an invalid object
    ''' returns Nothing without touching the database. On success the same instance comes back, now
    ''' carrying any IDs Insert assigned. A non-positive Execute result also gives Nothing, so
    ''' callers can only tell success by a result that is not Nothing.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXT1163Codes) As clsGXT1163Codes
        If obj.IsValidForInsertUpdateGen = False Then Return Nothing
        If prvGXT1163Codes.Insert(obj) > 0 Then
            Return obj
        Else
            Return Nothing
        End If
    End Function
#End Region

#Region "GetHashTable"
    ''' <summary>
    ''' Reads every matching row and stores each object under the key its GetListKey returns.
    ''' Hashtable.Add throws ArgumentException if a key is already present, so the selected rows
    ''' must produce distinct keys. No matching rows give an empty table.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, _
                    ByVal strOrderBy As String) As Hashtable

        Dim hashReturnTable As New Hashtable
        Dim obj As clsGXT1163Codes
        Dim rdr As clsDbReader = prvGXT1163Codes.GetDataReader(strWhere, strOrderBy)
        ' Read moves to the next row and returns False after the last, so each matching row is
        ' mapped exactly once.
        While rdr.Read
            obj = prvGXT1163Codes.MapToObject(rdr)
            hashReturnTable.Add(obj.GetListKey, obj)
        End While
        ' Close runs after the loop has read every row. The returned table holds mapped objects
        ' only, not the reader.
        rdr.Close()
        Return hashReturnTable
    End Function
#End Region

#Region "GetArrayList"
    ''' <summary>
    ''' Same read loop as GetList, but it returns an untyped ArrayList, so callers must cast each
    ''' element back to clsGXT1163Codes. Rows come in the order strOrderBy sets, or in whatever
    ''' order the database returns when it is empty.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, _
                     ByVal strOrderBy As String) As ArrayList

        Dim aryList As New ArrayList
        Dim obj As clsGXT1163Codes
        Dim rdr As clsDbReader = prvGXT1163Codes.GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = prvGXT1163Codes.MapToObject(rdr)
            aryList.Add(obj)
        End While
        rdr.Close()
        Return aryList
    End Function
#End Region

#Region "GetList"
    ''' <summary>
    ''' Typed version of GetArrayList, used by GetListAll and DeleteWhere. It reads the reader to
    ''' the end, maps each row and closes the reader before returning, so the list no longer depends
    ''' on the database. No matches give an empty list, not Nothing.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, _
                     ByVal strOrderBy As String) As List(Of clsGXT1163Codes)


        Dim lst As New List(Of clsGXT1163Codes)
        Dim rdr As clsDbReader = prvGXT1163Codes.GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            lst.Add(prvGXT1163Codes.MapToObject(rdr))
        End While
        rdr.Close()
        Return lst
    End Function
#End Region

#Region "GetTopList"
    ''' <summary>
    ''' Like GetList but limited to intRows rows through the TOP form of the select. Which rows are
    ''' kept depends on strOrderBy, because the database applies TOP to the ordered result.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, _
                     ByVal strOrderBy As String, _
                     ByVal intRows As Integer) As List(Of clsGXT1163Codes)

        Dim lst As New List(Of clsGXT1163Codes)
        Dim rdr As clsDbReader = prvGXT1163Codes.GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            lst.Add(prvGXT1163Codes.MapToObject(rdr))
        End While
        rdr.Close()
        Return lst
    End Function
#End Region

#Region "GetListAll"
    Public Shared Function GetListAll() As List(Of clsGXT1163Codes)
        ' An empty filter selects every row. [Code] is passed as raw ORDER BY text, so the
        ' brackets are part of the SQL.
        Return prvGXT1163Codes.GetList("", "[Code]")
    End Function
#End Region

#Region "GetDictionary"
    ''' <summary>
    ''' Typed version of GetHashTable. Each object is stored under its GetListKey, and
    ''' Dictionary.Add throws ArgumentException on a repeated key, so the selected rows must produce
    ''' distinct keys.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, _
                       ByVal strOrderBy As String) As Dictionary(Of String, clsGXT1163Codes)

        Dim lngReturnTable As New Dictionary(Of String, clsGXT1163Codes)
        Dim obj As clsGXT1163Codes
        Dim rdr As clsDbReader = prvGXT1163Codes.GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = prvGXT1163Codes.MapToObject(rdr)
            lngReturnTable.Add(obj.GetListKey, obj)
        End While
        rdr.Close()
        Return lngReturnTable
    End Function
#End Region

#Region "GetDictionaryAll"
    ''' <summary>
    ''' Every row, keyed by GetListKey and read in [Code] order, through GetDictionary with an empty
    ''' filter.
    ''' </summary>
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXT1163Codes)
        Return prvGXT1163Codes.GetDictionary("", "[Code]")
    End Function
#End Region

#Region "CountAll"
    ''' <summary>
    ''' Number of rows in the whole table, from Count with no filter.
    ''' </summary>
    Public Shared Function CountAll() As Integer
        Return prvGXT1163Codes.Count("")
    End Function
#End Region

#Region "GetByKey"
    ''' <summary>
    ''' Looks up a row by T1163CodeID. Every matching row is mapped in turn and the last one read is
    ''' returned. A key stored twice would therefore give the final row, and no match leaves tmpObj
    ''' as Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strT1163CodeID As String) As clsGXT1163Codes
        Dim tmpObj As clsGXT1163Codes = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        ' Handles the no-key case without a query. Because VB string equality treats Nothing as
        ' equal to String.Empty, a Nothing argument also returns Nothing here.
        If strT1163CodeID = String.Empty Then
            Return Nothing
        Else
            strWhere = "[T1163CodeID] = " & DbString(strT1163CodeID)
            rdr = prvGXT1163Codes.GetDataReader(strWhere, "")
            While rdr.Read
                tmpObj = prvGXT1163Codes.MapToObject(rdr)
            End While
            rdr.Close()
            Return tmpObj
        End If
    End Function
#End Region

#Region "GetByCode"
    ''' <summary>
    ''' Finds the row with the given numeric Code and returns Nothing when there is none. The query
    ''' has no ORDER BY and the loop keeps overwriting tmpObj, so when several rows share a code the
    ''' result is whichever one the database returns last. GetIDFromStaticByCodeAndInsert uses this
    ''' to decide whether a code is already stored. Zero is not caught here; the caller checks for
    ''' it first.
    ''' </summary>
    Public Shared Function GetByCode(ByVal intCode As Integer) As clsGXT1163Codes
        Dim tmpObj As clsGXT1163Codes = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        ' The integer goes through DbString like the string keys, so the comparison is built the
        ' same way as the other lookups.
        strWhere = "[Code] = " & DbString(intCode)
        rdr = prvGXT1163Codes.GetDataReader(strWhere, "")
        While rdr.Read
            tmpObj = prvGXT1163Codes.MapToObject(rdr)
        End While
        rdr.Close()
        Return tmpObj
    End Function


#End Region

#Region "GetByRowID"
    ''' <summary>
    ''' The same last-row-wins lookup, keyed on RowID. There is no check for an empty argument, so
    ''' an empty string is sent as an ordinary comparison.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXT1163Codes
        Dim tmpObj As clsGXT1163Codes = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        strWhere = "[RowID] = " & DbString(strRowID)
        rdr = prvGXT1163Codes.GetDataReader(strWhere, "")
        While rdr.Read
            tmpObj = prvGXT1163Codes.MapToObject(rdr)
        End While
        rdr.Close()
        Return tmpObj
    End Function
#End Region

#Region "DeleteByKey"
    ''' <summary>
    ''' Sends one DELETE for the given T1163CodeID and returns Execute's result. It is Private, so
    ''' outside code removes rows through Delete, DeleteWhere or DeleteAll.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strT1163CodeID As String) As Integer
        Dim intReturnValue As Integer
        Dim strSql As String = "DELETE FROM [T1163Codes] WHERE "
        strSql &= "[T1163CodeID] = " & DbString(strT1163CodeID)
        intReturnValue = glbConnections.Connection.Execute(strSql)
        Return intReturnValue
    End Function
#End Region

#Region "Delete"
    ''' <summary>
    ''' Removes the row whose key equals obj's T1163CodeID. No other field of obj is used, so an
    ''' object whose other fields are out of date still deletes the current row with that key.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXT1163Codes) As Integer
        Dim intReturnValue As Integer
        intReturnValue = prvGXT1163Codes.DeleteByKey(obj.T1163CodeID)
        Return intReturnValue
    End Function
#End Region

#Region "DeleteWhere"
    ''' <summary>
    ''' First reads the matching rows into a list, then sends one DELETE per object by key and adds
    ''' up each Execute result. The whole list is loaded before the loop starts, so no reader is
    ''' open while the deletes run. For three matching rows that each return 1 the total is 3. An
    ''' empty filter reaches every row, which is how DeleteAll works.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim rowsAffected As Integer
        ' GetList is evaluated once before the loop starts, so the deletes made during the loop do
        ' not change the set being walked.
        For Each obj In prvGXT1163Codes.GetList(strWhere, "")
            rowsAffected += prvGXT1163Codes.Delete(obj)
        Next
        Return rowsAffected
    End Function
#End Region

#Region "DeleteAll"
    ''' <summary>
    ''' Empties the table one row at a time through DeleteWhere with no filter, at the cost of one
    ''' read plus one DELETE for each row.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer
        Return prvGXT1163Codes.DeleteWhere("")
    End Function
#End Region

#Region "GetIDFromStaticByCodeAndInsert"
    ''' <summary>
    ''' Get the record ID and copy the data row from a static table (if desired) and insert the object into the regular db table
    ''' This is meant to have at a static list of data accross all companies 
    ''' </summary>
    ''' <param name="intCode"></param>
    ''' <returns>
    ''' If nothing is returned then no key is found and insertion fails
    ''' If string.empty is returned then no key sent
    ''' If a string is returned then this is the key
    ''' </returns>
    ''' <remarks></remarks>
    Public Shared Function GetIDFromStaticByCodeAndInsert(ByVal intCode As Integer) As String
        ' Zero means no code was supplied, so the method returns String.Empty before any database
        ' work; this is the documented empty-string case.
        If intCode = 0 Then Return String.Empty

        '1. Does this ID already exists ?
        Dim obj As clsGXT1163Codes = prvGXT1163Codes.GetByCode(intCode)
        ' A stored row takes priority over the catalogue. If the table already holds this code,
        ' its existing T1163CodeID is returned and nothing is inserted, so after one successful
        ' insert, later calls with the same code find the stored row.
        If obj IsNot Nothing Then Return obj.T1163CodeID

        '2. otherwise do we have a static object copy it
        For Each obj In GetStaticList()
            ' The first catalogue entry with an equal Code decides the outcome, and the loop
            ' returns from inside, so later entries are never checked. The GetStaticList call in
            ' the loop header builds the catalogue if this is its first use.
            If obj.Code = intCode Then
                ' The catalogue entry itself, not a copy, goes to QuickInsert, so Insert sets IDs
                ' on the cached object in mlstStaticList. If that entry's IDs were empty, they
                ' stay set on the shared entry afterwards, and a later insert of the same entry
                ' reuses them. A failed validity check or a failed insert returns Nothing, the
                ' documented failure case.
                If prvGXT1163Codes.QuickInsert(obj) Is Nothing Then
                    Return Nothing
                Else
                    ' T1163CodeID is read after Insert may have assigned it, so the ID returned is
                    ' the one written to the table.
                    Return obj.T1163CodeID
                End If
            End If
        Next

        '3 otherwise return string.empty
        Return String.Empty
    End Function
#End Region

#Region "GetStaticList"
    ''' <summary>
    ''' Builds a new list on every call holding only the catalogue entries whose AccountType is not
    ''' empty, and leaves the cached list unchanged. Callers may add to or remove from the result
    ''' freely, but the objects in it are still the shared cached instances.
    ''' </summary>
    Public Shared Function GetStaticListIncomeExpense() As List(Of clsGXT1163Codes)
        ' Same first-use check as GetStaticList; whichever of the two accessors runs first builds
        ' the cache.
        If mlstStaticList Is Nothing Then LoadStaticList()
        Dim lstToReturn As New List(Of clsGXT1163Codes)
        For Each obj In mlstStaticList
            ' VB string comparison treats Nothing as equal to String.Empty, so an entry whose
            ' AccountType is Nothing is skipped as well.
            If obj.AccountType <> String.Empty Then lstToReturn.Add(obj)
        Next
        Return lstToReturn
    End Function
    ''' <summary>
    ''' Returns the cached catalogue itself, building it on the first call. No copy is made, so one
    ''' caller's edits are seen by every later caller and by GetIDFromStaticByCodeAndInsert.
    ''' </summary>
    Public Shared Function GetStaticList() As List(Of clsGXT1163Codes)
        If mlstStaticList Is Nothing Then LoadStaticList()
        Return mlstStaticList
    End Function
#End Region

#Region "LoadStaticList"
    ''' <summary>
    ''' Rebuilds the catalogue from scratch and replaces any earlier list. It is reached only
    ''' through the two accessors, when the cache is Nothing. Each entry gets five values: an
    ''' integer code, a description from Translate given English and French text, and three more
    ''' values, as many as the non-ID columns Insert writes after the description; the constructor
    ''' decides which field each one fills. Translate runs only here, so the cached descriptions
    ''' keep whatever it returned when the list was built.
    ''' </summary>
    Private Shared Sub LoadStaticList()
        ' The field is assigned before any entries are added, so it is no longer Nothing while the
        ' list fills.
        mlstStaticList = New List(Of clsGXT1163Codes)

        ' Entries are listed in rising order of code. The lookup in GetIDFromStaticByCodeAndInsert
        ' does not depend on this order, because it checks every entry for an equal code.
        mlstStaticList.Add(New clsGXT1163Codes(2, Translate("Canadian Wheat Board Payments", "Paiements de la Commission canadienne du blé"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(3, Translate("Barley", "Orge"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(4, Translate("Beans (Dry Edible)", "Haricot (sec comestible)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(6, Translate("Borage", "Bourrache"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(7, Translate("Buckwheat", "Sarrasin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(8, Translate("Canary Seed", "Graine d'alpiste des Canaries"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(10, Translate("Canola", "Canola"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(11, Translate("Corn (Seed)", "Maïs (semences)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(12, Translate("Faba Beans", "Féverole"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(13, Translate("Field Peas", "Pois sec (semences)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(14, Translate("Flaxseed", "Graine de lin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(15, Translate("Forage Seed", "Semence fourragère"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(23, Translate("Chick peas/garbonzo beans", "Pois chiche/Garbanzo"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(24, Translate("Mixed Grain", "Grains mélangés"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(25, Translate("Beans, Fresh", "Haricot frais"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(30, Translate("Hemp", "Chanvre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(36, Translate("Khorasan wheat/kamut", "Kamut"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(37, Translate("Spelt", "Épeautre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(38, Translate("Oilseed Radish", "Radis oléagineux"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(39, Translate("Grain (Pellets, Screenings, Silage)", "Grains (granulés, criblures et ensilage)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(40, Translate("Lathyrus", "Lathyrus"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(41, Translate("Lentils", "Lentille"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(42, Translate("Lupins", "Lupin"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(43, Translate("Millet", "Millet"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(44, Translate("Mustard Seed", "Graine de moutarde"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(45, Translate("Oats (Seed)", "Avoine (semences)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(46, Translate("Prepared Feed and Protein Supplements (Itemized)", "Aliments préparés pour animaux et compléments protéiques"), "CM", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(47, Translate("Quinoa", "Quinoa"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(48, Translate("Rice", "Riz"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(49, Translate("Rye", "Seigle"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(50, Translate("Safflower", "Carthame"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(51, Translate("Vegetable Seed (seed production only)", "Semences de légumes (production de semences uniq.)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(53, Translate("Soybeans, including canatto, nato (seed)", "Fève soja, y compris canatto et nato (semences)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(54, Translate("Sunflowers", "Tournesol"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(55, Translate("Triticale", "Triticale"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(56, Translate("Wheat (Seed)", "Blé (semences)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(60, Translate("Apples", "Pomme"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(65, Translate("Currants (Black,Red)", "Groseille (noire et rouge)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(66, Translate("Blackberries", "Mûre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(67, Translate("Blueberries", "Bleuet"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(68, Translate("Cranberries", "Canneberge"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(69, Translate("Gooseberries", "Groseille à maquereau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(70, Translate("Loganberries", "Mûre de Logan"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(71, Translate("Raspberries", "Framboise"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(72, Translate("Saskatoon Berries", "Amélanche"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(73, Translate("Strawberries", "Fraise"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(74, Translate("Elderberries", "Baie de sureau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(75, Translate("Haskap", "Haskap"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(76, Translate("Seabuckthorn", "Argousier"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(81, Translate("Fruit Juice (Except Apple)", "Jus de fruit (sauf de pomme)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(82, Translate("Grapefruit", "Pamplenousse"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(83, Translate("Grapes", "Raisin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(84, Translate("Kiwi Fruit", "Kiwi"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(85, Translate("Lemons", "Citron"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(86, Translate("Oranges", "Orange"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(87, Translate("Watermelon", "Melon d'eau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(88, Translate("Wine", "Vin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(91, Translate("Apricots", "Abricot"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(92, Translate("Cherries (Sweet, Sour)", "Cerise (douce ou sûre)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(93, Translate("Nectarines", "Nectarine"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(94, Translate("Peaches", "Pêche"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(95, Translate("Pears", "Poire"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(96, Translate("Plums", "Prune"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(97, Translate("Prunes", "Pruneau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(101, Translate("Anise", "Anis"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(102, Translate("Basil", "Basilic"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(103, Translate("Caraway Seed", "Graine de carvi"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(104, Translate("Chives", "Ciboulette"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(105, Translate("Cilantro", "Cilantro"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(106, Translate("Comfrey", "Consoude"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(107, Translate("Coriander", "Coriandre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(108, Translate("Dill", "Aneth"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(110, Translate("Fennel", "Fenouil"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(111, Translate("Fenugreek", "Fenugrec"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(113, Translate("Garlic", "Ail"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(114, Translate("Ginseng", "Ginseng"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(115, Translate("Marjoram", "Marjolaine"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(116, Translate("Mint", "Menthe"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(117, Translate("Monarada", "Monarde"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(118, Translate("Oregano", "Origan"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(119, Translate("Parsley", "Persil"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(120, Translate("Pepper", "Poivre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(121, Translate("Rosemary", "Romarin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(122, Translate("Sage", "Sauge"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(123, Translate("Salsify", "Salsifis"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(125, Translate("Summer Savory", "Sarriette"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(126, Translate("Tarragon", "Estragon"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(127, Translate("Thyme", "Thym"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(128, Translate("Watercress", "Cresson de fontaine"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(129, Translate("Honey", "Miel"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(130, Translate("Maple Products", "Produits de l'érable"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(131, Translate("Mushrooms", "Champignons (y compris les blancs)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(132, Translate("Bedding Plants", "Plantes à massif"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(133, Translate("Flowers and Ornamental Foliage", "Fleurs et plantes ornementales"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(134, Translate("Fruits and Vegetables (non-edible)", "Fruits et légumes (non comestibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(135, Translate("Seeds and Bulbs", "Semences et bulbes"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(136, Translate("Shrubs", "Arbustes"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(137, Translate("Sod", "Gazon"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(138, Translate("Trees (Cultivated Christmas)", "Arbres (de Noël cultivés)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(139, Translate("Trees (Fruit and Ornamental)", "Arbres fruitiers et ornementaux"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(140, Translate("Nuts (All)", "Noix (toutes)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(142, Translate("Echinacea", "Echinacée"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(144, Translate("Cumin", "Cumin"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(147, Translate("Potatoes and By Products", "Pomme de terre et sous-produits"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(150, Translate("Deferred Bovine cattle", "Bovins, reportés"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(151, Translate("Deferred Bison", "Bison, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(152, Translate("Deferred goat", "Chèvre, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(153, Translate("Deferred sheep", "Mouton, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(154, Translate("Deferred deer", "Chevreuil, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(155, Translate("Deferred elk", "Wapiti, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(156, Translate("Deferred horse for PMU sales", "Cheval pour vente d’UJG, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(157, Translate("Deferred other breeding animals", "Autre animal de reproduction, reporté"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(158, Translate("Chervil", "Cerfeuil"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(160, Translate("Artichokes", "Topinambour"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(161, Translate("Asparagus", "Asperge"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(162, Translate("Beets", "Betterave"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(163, Translate("Bok Choi", "Pak choi"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(164, Translate("Broccoflower", "Brocofleur"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(165, Translate("Broccoli", "Borcoli"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(166, Translate("Brussel Sprouts", "Chou de Bruxelles"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(167, Translate("Cabbage", "Chou"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(168, Translate("Cantaloupe", "Cantaloup"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(169, Translate("Carrots", "Carotte"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(170, Translate("Cauliflower", "Chou-fleur"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(171, Translate("Celery", "Céleri"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(173, Translate("Chinese Vegetables", "Légumes chinois"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(174, Translate("Collards", "Chou cavalier"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(175, Translate("Cucumbers", "Concombre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(176, Translate("Eggplant", "Aubergine"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(177, Translate("Endive", "Endive"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(179, Translate("Fiddle Heads", "Crosse de fougère"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(180, Translate("Flowers (Edible)", "Fleurs comestibles"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(181, Translate("Horseradish", "Raifort"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(182, Translate("Kohlrabi", "Chou-rave"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(183, Translate("Leeks", "Poireau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(184, Translate("Lettuce", "Laitue"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(185, Translate("Melons", "Melon"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(186, Translate("Mustard Leaves", "Feuille de moutarde"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(187, Translate("Onions", "Oignon"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(190, Translate("Parsnip", "Panais"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(191, Translate("Peppers", "Poivron"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(192, Translate("Pumpkins", "Citrouille"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(193, Translate("Radish", "Radis"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(194, Translate("Rhubarb", "Rhubarbe"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(195, Translate("Arugula / Rocket", "Roquette"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(197, Translate("Rutabagas", "Rutabaga"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(198, Translate("Shallots", "Échalote"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(201, Translate("Spinach", "Épinard"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(202, Translate("Squash", "Courge"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(203, Translate("Sweet Corn", "Maïs sucré"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(204, Translate("Sweet Peas", "Gesse odorante"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(205, Translate("Sweet Potatoes/Yams", "Patate douce/igname"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(206, Translate("Swiss Chard", "Bette à carde"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(207, Translate("Tomatoes", "Tomate"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(208, Translate("Turnips", "Chou-navet"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(209, Translate("Vegetable Marrow", "Courge à moelle"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(211, Translate("Weeds (Edible)", "Mauvaises herbes (comestibles)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(212, Translate("Witloof Chicory", "Chicorée de Bruxelles"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(213, Translate("Zucchini", "Courgette"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(214, Translate("Kale", "Chou fourrager"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(221, Translate("Gherkins", "Cornichon épineux"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(223, Translate("Green Peas", "Pois vert"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(227, Translate("Okra", "Okra"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(230, Translate("Stevia", "Stevia"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(233, Translate("Cherry Tomatoes", "Tomate cerise"), "CM", "IE", True))
        ' Codes 234 to 237 repeat the English and French text of earlier entries, namely 175, 184,
        ' 191 and 207. They stay separate entries because lookups match on the code, not the
        ' description.
        mlstStaticList.Add(New clsGXT1163Codes(234, Translate("Cucumbers", "Concombre"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(235, Translate("Lettuce", "Laitue"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(236, Translate("Peppers", "Poivron"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(237, Translate("Tomatoes", "Tomate"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(239, Translate("Pot Bellied Pigs", "Porcs pansus"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(240, Translate("Chinchilla", "Chinchillas"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(241, Translate("Fox", "Renards"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(242, Translate("Mink", "Visons"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(243, Translate("Itemized qualifying feed and protein supplements as a prepared feed sale", "Aliments et les compléments protéiques détaillées"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(244, Translate("Reindeer", "Rennes"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(246, Translate("Non-Itemized qualifying feed and protein supplements as a prepared feed sale", "Aliments et les compléments protéiques non-détaillées"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(247, Translate("Wild Boar", "Sangliers"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(259, Translate("Wood", "Bois"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(263, Translate("Fish Meal", "Farine de poisson"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(264, Translate("Forage (Including Pellets, Silage)", "Fourrage (y compris granulés et ensilage)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(267, Translate("Straw", "Paille"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(268, Translate("Sugar Beets (including Molasses)", "Betterave à sucre (et mélasse)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(269, Translate("Tobacco", "Tabac"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(282, Translate("Camelina", "Cameline"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(283, Translate("Niger Seed / Niger Thistle", "Graines / chardons de niger"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(310, Translate("Prepared feed purchases (Itemized )", "Achat d'aliments préparés (présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(312, Translate("Bees, Leaf Cutter", "Mégachile (abeille coupeuse de feuilles)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(313, Translate("Dogs", "Chiens"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(316, Translate("Horses (including hides)", "Chevaux (y compris le cuir)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(317, Translate("Kenaf", "Kenaf"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(318, Translate("Manure", "Fumier"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(319, Translate("Milk and Cream (cattle)", "Lait et crème (bovins)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(322, Translate("Pregnant Mare Urine (PMU)", "Urine de jument gravide"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(323, Translate("Partridge", "Perdrix"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(324, Translate("Quail", "Cailles"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(325, Translate("Taiwanese Chickens", "Poulets de Taiwan"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(326, Translate("Silkies", "Nègre-soies"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(327, Translate("Pigeons", "Pigeons"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(328, Translate("Wool", "Laine"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(332, Translate("Ducks (Including Eggs)", "Canards (y compris les oeufs)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(333, Translate("Geese (Including Eggs)", "Oies (y compris les oeufs)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(334, Translate("Turkeys", "Dindons"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(338, Translate("Pheasants (Including Eggs)", "Faisans (y compris les oeufs)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(341, Translate("Swine", "Porcs"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(342, Translate("Turkey Eggs", "Oeufs de dindons"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(343, Translate("Chicken, Eggs for consumption", "Oeufs destinés à la consommation"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(344, Translate("Chickens, Eggs for Hatching", "Oeuf de poule d’incubation"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(350, Translate("Bison (Including Hides)", "Bison (y compris le cuir)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(352, Translate("Deer (Including Hides)", "Chevreuils (y compris le cuir)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(353, Translate("Elk (Including Hides and Velvet)", "Wapitis (y compris le cuir et le velours)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(354, Translate("Goats (Including Milk and Hides)", "Chèvres (y compris le lait et le cuir)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(355, Translate("Llamas (Including Hides)", "Lamas (y compris le cuir)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(356, Translate("Rabbits (Including Pelts)", "Lapins (y compris les peaux)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(366, Translate("Chickens", "Poulets"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(367, Translate("Donkey / Mules", "Ânes/mules"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(369, Translate("Groundhogs / Hedgehogs", "Marmottes/hérissons"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(370, Translate("Alpaca", "Alpaga"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(371, Translate("Ostriches", "Autruches"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(372, Translate("Rheas", "Nandous"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(373, Translate("Emus", "Émeu"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(374, Translate("Bees, Honey", "Abeilles domestiques"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(375, Translate("Bee By-Products", "Abeilles et productions apicoles"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(376, Translate("Pollination Services Fee", "Frais de pollinisation"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(377, Translate("Fireweed", "Épilobes à feuilles étroites"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(378, Translate("Lemon Balm", "Mélisse"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(379, Translate("Lavender", "Lavande"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(380, Translate("Gingko biloba", "Gingko biloba"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(381, Translate("St. Johns Wort", "Millepertius"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(401, Translate("Crop/Hail Insurance", "Assurance-récolte/grêle"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(402, Translate("Crop/Hail Insurance - edible horticulture crops", "Assurance-récolte/grêle - horticulture légumière et fruitière"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(406, Translate("Insurance proceeds for allowable expense items", "Produits d'assurance pour des éléments de dépenses admissibles"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(410, Translate("Market Revenue Insurance - grains, oilseeds and special crops", "Régime d'assurance-revenu brut (RARB) -  céréales, oléagineux et cultures spéciales"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(411, Translate("Market Revenue Insurance - edible horticulture crops", "Régime d'assurance-revenu brut (RARB) - horticulture légumière et fruitière"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(412, Translate("Livestock feed insurance program", "Programme d'assurance concernant les aliments du bétail"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(418, Translate("Waterfowl/Wildlife Damage Compensation - grains, oilseeds and special crops", "Programme d'indemnisation pour les dégâts causés par la sauvagine et la faune sauvage - céréales, oléagineux et cultures spéciales"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(419, Translate("Waterfowl/Wildlife Damage Compensation - horticulture", "Programme d'indemnisation pour les dégâts causés par la sauvagine et la faune sauvage - produits horticoles"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(420, Translate("Canadian Farm Families Options Program (Options)", "Programme canadien d'options pour les familles agricoles (Options)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(421, Translate("CAIS Inventory Transition Initiative (CITI)", "Initiative de transition du PCSRA pour l'évaluation des stocks (ITES)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(425, Translate("Waterfowl/Wildlife Damage Compensation - other commodities", "Programme d'indemnisation pour les dégâts causés par la sauvagine et la faune sauvage - autres produits"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(426, Translate("Cost of Production Payment", "Paiement des coûts de production"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(427, Translate("Transitional Financial Assistance Program (TFA)", "Programme d'aide financière de transition"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(435, Translate("Dairy Subsidies", "Subventions laitières"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(441, Translate("Ontario Inventory Transition Payment", "Paiement ontarien relatif à l'évaluation des stocks (POES)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(463, Translate("Crop/Hail Insurance - other commodities including livestock", "Assurance-récolte/grêle - autres produits, y compris le bétail"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(466, Translate("Green Plan - permanent cover practices", "Plan vert, programme agricole - couverture végétale permanente"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(468, Translate("Bovine Spongiform Encephalopathy (BSE) Recovery program", "Programme national de redressement de l'encéphalopathie spongiforme bovine (ESB)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(469, Translate("Canadian Food Inspection Agency (CFIA) Compensation for non-supply managed commodities", "Indemnité de l'Agence canadienne d'inspection des aliments (ACIA) pour les produits non soumis à la gestion de l'offre"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(470, Translate("Crop/Hail Insurance - non-edible horticulture crops", "Assurance-récolte/grêle - horticulture ornementale"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(471, Translate("Ontario Grain and Oilseed Program Payment", "Programme ontarien de subvention des céréals et des graines oléagineuses"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(473, Translate("Cover Crop Protection Program", "Programme de cultures de couverture"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(474, Translate("Market Revenue Insurance - non-edible Horticulture Crops", "Régime d'assurance-revenu brut (RARB) - horticulture ornementale"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(475, Translate("Ontario Edible Horticulture Crop Payment", "Paiement de production d'horticulture comestible de l'Ontario"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(478, Translate("Industry Transition Production Assistance Program", "Fonds de secours visant l'industrie en transition"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(479, Translate("Canadian Food Inspection Agency (CFIA) Compensation for supply managed commodities", "Indemnité de l'ACIA pour les produits soumis à la gestion de l'offre"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(480, Translate("Manitoba Feeder Assistance Program", "Programme d'aide aux éleveurs de bovins d'engraissement du Manitoba"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(481, Translate("Manitoba Slaughter Deficiency Program", "Programme relatif aux manque d'abattoirs au Manitoba"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(482, Translate("Feeder Calf Set-Aside Program (all provinces)", "Programme de retrait des veaux d'engraissement (toutes les provinces)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(483, Translate("Fed Cattle Market Adjustment Program (all provinces)", "Programme de retrait des bovins gras (toutes les provinces)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(484, Translate("FIP (Farm Income Payment) General", "Paiements relatifs au revenu agricole (généralités)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(485, Translate("FIP (Farm Income Payment) Direct", "Paiements relatifs au revenu agricole (direct)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(486, Translate("Grains and Oilseeds Payment Program (GOPP)", "Programme de paiements pour les producteurs de céréales et d'oléagineux"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(487, Translate("Nova Scotia Ruminant Industry Support Program", "Programme d'aide au secteur des ruminants (Nouvelle-Écosse)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(488, Translate("Manitoba Other Ruminant Industry Transitional Program", "Programme d'aide transitoire au secteur des ruminants autres que bovins (Manitoba)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(489, Translate("Manitoba Drought Assistance Program", "Programme d'aide aux éleveurs Manitobains victimes de la sécheresse"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(491, Translate("Nova Scotia Modified BSE Recovery Program", "Programme modifié de la Nouvelle-Écosse pour le redressement de l'industrie bovine dans le sillage de l'ESB"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(492, Translate("Manitoba Cull Cow Program", "Programme relatif aux vaches de réforme du Manitoba"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(493, Translate("Saskatchewan Herd Retention Program", "Programme de maintien de cheptel de la Saskatchewan"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(494, Translate("Saskatchewan Cull Animal Program", "Programme relatif aux animaux de réforme de la Saskatchewan"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(495, Translate("Alberta Spring Price Endorsement", "Prix garantis par l'Alberta au printemps"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(498, Translate("Transitional Industry Support Payment (TISP)", "Programme d'aide transitoire à l'industrie (PATI)"), "CM", "I", True))
        ' Among the entries before code 9540 this is one of the few whose last value is False,
        ' along with 606. Most of the entries from 9540 on pass False.
        mlstStaticList.Add(New clsGXT1163Codes(499, Translate("Production Insurance (PI) Premium Adjustment", "Rajustement des primes de l'assurance-production (AP)"), "CM", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(551, Translate("Ontario Juice Grape Transition Program", "Programme d'aide à la réorientation des producteurs de raisin à jus de l'Ontario"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(552, Translate("Ontario Special Beekeepers Fund", "Fonds ontarien d'aide spéciale aux apiculteurs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(553, Translate("Ontario Cost Recognition Top-Up", "Programme ontarien de soutien au titre des coûts"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(554, Translate("Nova Scotia Margin Enhancement Program", "Programme d'amélioration de la marge (Nouvelle-Écosse)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(555, Translate("Nova Scotia Hog Transition Program", "Fonds de transition venant en aide aux producteurs du secteur porcin (Nouvelle-Écosse)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(556, Translate("Manitoba Farmland School Tax Rebate Program", "Remboursement de la taxe scolaire applicable aux terres agricoles (Manitoba)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(557, Translate("Alternate Land Use Services (ALUS)", "Service d'utilisation plus rationnelle des terres (ALUS)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(558, Translate("Management Training Credit", "Crédit de formation en gestion"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(559, Translate("Young Farmer Rebate", "Programme d'allégement des taux d'intérêt destiné aux jeunes agriculteurs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(560, Translate("Special Farm Assistance", "Aide spéciale aux agriculteurs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(561, Translate("Canadian Agricultural Skills Service (CASS)", "Service canadien de développement des compétences en agriculture (SCDCA)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(562, Translate("Canadian Farm Business Advisory Service", "Services-conseils aux exploitations agricoles canadiennes (SCEAC)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(563, Translate("Canada-Manitoba Farm Stewardship Program", "Programme de gérance agroenvironnementale Canada-Manitoba (PGACM)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(564, Translate("Manitoba Assiniboine Valley Producers Flood Assistance Program", "Programme d'aide aux producteurs de la Vallée de la rivière Assiniboine en cas d'inondation (Manitoba)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(565, Translate("Ontario Risk Management Program", "Programme de gestion des risques de l'Ontario"), "CM", "I", True))
        ' Code 570 repeats the text of 310, 574 repeats 571 and 577 repeats 572. Each stays a
        ' separate entry because matching is by code.
        mlstStaticList.Add(New clsGXT1163Codes(570, Translate("Prepared feed purchases (Itemized )", "Achat d'aliments préparés (présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(571, Translate("Prepared feed purchases (Non-Itemized )", "Achat d'aliments préparés (-non-présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(572, Translate("Custom feeding expense (Itemized )", "Dépenses d'engraissement à façon (présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(573, Translate("Custom feeding expense (Non-Itemized )", "Dépenses d'engraissement à façon (-non-présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(574, Translate("Prepared feed purchases (Non-Itemized )", "Achat d'aliments préparés (-non-présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(575, Translate("Point of Sale Adjustments", "Rajustements du point de vente"), "CM", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(576, Translate("Other charges itemized", "Autres frais détaillés"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(577, Translate("Custom feeding expense (Itemized )", "Dépenses d'engraissement à façon (présentés)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(578, Translate("New Brunswick Honey Bee Revitalization Initiative", "Initiative de revitalisation des abeilles à miel du Nouveau-Brunswick"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(579, Translate("Circovirus Inoculation Program (CIP)", "Programme de vaccination contre le circovirus"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(580, Translate("Alberta Farm Recovery Plan", "Alberta Farm Recovery Plan"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(581, Translate("Ontario Cattle, Hog & Horticulture Payment", "Paiement ontarien aux horticulteurs et aux éleveurs de bovins et de porcs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(582, Translate("Cull Breeding Swine Program", "Programme de réforme des porcs reproducteurs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(583, Translate("Orchard and Vineyards Transition Program", "Programme de transition des vergers et vignobles"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(584, Translate("Manitoba Ruminant Assistance Program", "Programme d’aide manitobain pour les ruminants"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(585, Translate("Nova Scotia Transitional Assistance Program for Ruminant Livestock and Hogs", "Programme d'aide transitoire de la Nouvelle-Écosse pour les ruminants, le bétail, et les porcs"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(587, Translate("CFIA payments - Non-Allowable Commodities", "Paiements versés par canadienne d'inspection des aliments (ACIA) pour des produits non admissibles"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(588, Translate("CFIA Payments - Other Amounts", "Paiements versés par canadienne d'inspection des aliments (ACIA) pour d'autres montants"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(589, Translate("Chicken eggs (Non-Supply Managed)", "Oeufs de poules (non soumis à la gestion de l’offre)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(590, Translate("Chickens, (Non-Supply Managed)", "Poulets (non soumis à la gestion de l'offre)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(591, Translate("Turkeys (Non-Supply Managed)", "Dindons (non soumis à la gestion de l'offre)"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(592, Translate("Milk and cream (Non-Supply Managed)", "Lait et crème (non soumis à la gestion de l’offre)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(593, Translate("Saskatchewan Cattle and Hog Support Program", "Programme de soutien des éleveurs de bovins et de porcs de la Saskatchewan"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(594, Translate("Manitoba Livestock Feed Assistance Program", "Programme d'aide à l'achat d'aliments du bétail du Manitoba"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(595, Translate("Manitoba Forage Restoration Assistance Program", "Programme manitobain d'aide à la restauration de l'affouragement"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(596, Translate("BC Bovine Tuberculosis Assistance Program", "Programme d'indemnisation des éleveurs d'animaux atteints de tuberculose de la Colombie-Britannique"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(597, Translate("Manitoba Forage Assistance Program (MFAP)", "Programme manitobain d'aide à l'affouragement (PMAA)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(598, Translate("PEI Potato Assistance Program", "Programme d'aide aux producteurs de pommes de terre de l'Île-du-Prince-Édouard"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(599, Translate("Canada-Alberta Seed Potato Assistance Program", "Programme d'aide à la production de pommes de terre de semence Canada-Alberta"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(600, Translate("Plum Pox Eradication", "Éradication de la sharka"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(601, Translate("SK Farm and Ranch Water Infrastructure Program (FRWIP)", "Programme d'infrastructures hydrauliques pour les fermes et les élevages de la Saskatchewan (PIHFE)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(602, Translate("Ontario Duponchelia Assistance", "Aide pour la lutte contre le Duponchelia en Ontario"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(604, Translate("New Brunswick Honey Bee Revitalization Initiative (provincial payment)", "Initiative de revitalisation des abeilles à miel du Nouveau-Brunswick (paiement provincial)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(606, Translate("Tobacco Transition Program", "Programme de transition pour les producteurs de tabac"), "CM", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(607, Translate("Hog Farm Transition Program", "Programme de transition pour les exploitations porcines (PTEP)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(608, Translate("Canada-Alberta Pasture Recovery Initiative (CAPRI)", "Initiative Canada-Alberta de rétablissement des pâturages"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(609, Translate("Manitoba Interlake Unseeded Land Restoration Program", "Programme de rétablissement des terres non ensemencées d'Entre les Lacs au MB Manitoba"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(610, Translate("Canada-Alberta Excess Moisture Initiative", "Initiative Canada-Alberta d'aide pour les pertes causées par l'excès d'eau"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(611, Translate("2010 Canada-Manitoba Excess Moisture Assistance Program", "Programme Canada-Manitoba d'aide pour les pertes causées par l'excès d'eau 2010"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(612, Translate("Canada-Saskatchewan Excess Moisture Program", "Programme Canada-Saskatchewan d'aide pour les pertes causées par l'excès d'eau"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(613, Translate("Canada-Saskatchewan Pasture Recovery Initiative (CSPRI)", "Initiative Canada-Saskatchewan de rétablissement des pâturages"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(614, Translate("Ontario Tornado Assistance Initiative", "L'initiative ontarienne d'aide aux producteurs touchés par la tornade"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(615, Translate("New Brunswick Potato Storage Assistance program", "Programme d'aide à l'entreprosage des pommes de terre du Nouveau-Brunswick"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(616, Translate("Saskatchewan Feed and Forage Program", "Programme d'aide pour le fourrage et l'alimentation au Saskatchewan"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(617, Translate("Canada-Manitoba Feed and Transportation Assistance Initiative", "Initiative Canada-Manitoba d'aide aux producteurs pour les coûts liés à l'alimentation du bétail et au transport"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(618, Translate("Canada-Alberta Feed Transportation Assistance Initiative (CAFTAI)", "Initiative Canada-Alberta d'aide aux producteurs pour le transport de bétail et d'aliments pour le bétail"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(619, Translate("Saskatchewan Crop Insurance Premium Adjustment", "Rajustement de la prime de l’assurance-récolte (Saskatchewan)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(620, Translate("Alberta Livestock Price Insurance Program (CPIP, HPIP)", "Programmes d’assurance des prix du bétail de l’Alberta (PAPB, PAPP)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(621, Translate("Canada-Manitoba Avian Influenza Assistance Initiative", "Programme d’aide 2011 du Manitoba pour lutter contre l’influenza aviaire"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(622, Translate("Shoal Lakes Agriculture Flooding Assistance Program (allowable income)", "Programme d’aide aux producteurs agricoles touchés par les inondations dans la région des lacs Shoal (revenus admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(623, Translate("Manitoba Flood: Building and Action Recovery Program (allowable income)", "Plan d’action de relance et de reconstruction consécutif aux inondations du Manitoba (revenus admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(624, Translate("Canada-British Columbia Excess Moisture Initiative", "Initiative Canada-Colombie-Britannique de lutte contre l’excès d’humidité"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(625, Translate("Canada-British Columbia Feed Assistance and Pasture Restoration Initiative", "Initiative Canada-Colombie-Britannique d’aide à l’alimentation des animaux et de rétablissement des pâturages"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(626, Translate("2011 Manitoba AgriRecovery Program (allowable income)", "Programme Agri-relance 2011 pour le Manitoba (revenus admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(627, Translate("Other AgriRecovery Program (allowable income)**", "Autres programmes d’Agri-relance (revenus admissibles)**"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(628, Translate("Manitoba Spring Blizzard Livestock Mortalities Assistance Program", "Programme d’aide du Manitoba en cas de décès d’animaux causés par le blizzard printanier"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(629, Translate("Shoal Lakes Agriculture Flooding Assistance Program (non-allowable income)", "Programme d’aide aux producteurs agricoles touché par les inondations dans la région des lacs Shoal (revenus non admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(630, Translate("2011 Manitoba AgriRecovery Program (non-allowable income)", "Programme Agri-relance 2012 pour le Manitoba (revenus non admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(631, Translate("Manitoba Flood: Building and Action Recovery Program (non-allowable income)", "Plan d’action de relance et de reconstruction consécutif aux inondations du Manitoba (revenus non admissibles)"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(632, Translate("Other AgriRecovery Program (non-allowable income)**", "Autres programmes d’Agri-relance (revenus non admissibles)**"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(658, Translate("Canada-Alberta Salmonella Enteritidis Initiative", "Canada-Alberta Salmonella Enteritidis Initiative"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(659, Translate("Canada-New Brunswick Excess Moisture Initiative", "Canada-New Brunswick Excess Moisture Initiative"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(660, Translate("2011 Canada-Manitoba Forage Shortfall and Restoration Assistance Initiative", "Initiative Canada-Manitoba d’aide à la pénurie et à la restauration de l’affouragement"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(706, Translate("Cattle, Cows and Bulls", "Vaches et taureaux"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(712, Translate("Semen and Embryos", "Semence et embryon"), "CM", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(719, Translate("Cattle, Calves", "Bovin, veau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(720, Translate("Cattle, Fat / Slaughter", "Bovin d’abattage"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(721, Translate("Cattle, Feeder", "Bovin d’engraissement"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(722, Translate("Cattle, Purebred Breeding", "Bovin pure race de reproduction"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(723, Translate("Sheep, Lambs", "Mouton, agneau"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(734, Translate("Sheep Ewes and Rams", "Mouton, brebis et bélier"), "CM", "IE", True))
        mlstStaticList.Add(New clsGXT1163Codes(764, Translate("Elk Velvet", "Velours de wapitis"), "CM", "I", True))
        ' From here the codes have four digits, and the third value varies more than in the block
        ' above, where it is mostly CM.
        mlstStaticList.Add(New clsGXT1163Codes(9540, Translate("Other Program Payments", "Autres paiements provenant de programmes"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9544, Translate("BRM and disaster assistance program payments", "GRE et programme d'aide en cas de catasrophe"), "OI", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(9574, Translate("Resales, Rebates, GST/HST for Eligible Expenses", "Reventes, remises, TPS/TVH pour dépenses admissibles"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9575, Translate("Rebates, GST/HST for Non-Eligible Expenses", "Reventes, remises, TPS/TVH pour dépenses non admissibles et récupération de la déduction pour amortissement (DPA)"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9600, Translate("Other (Specify):", "Autres (précisez)"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9601, Translate("Agricultural Contract Work", "Travail agricole à contrat"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9605, Translate("Patronage Dividends", "Ristournes"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9607, Translate("Interest", "Intérêts"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9610, Translate("Gravel", "Gravier"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9611, Translate("Trucking (farm-related only)", "Commionnage (lié à l'agriculture seulement)"), "OI", "I", True))
        mlstStaticList.Add(New clsGXT1163Codes(9612, Translate("Resales of Commodities Purchased", "Reventes de produits achetés"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9613, Translate("Leases (gas, oil well, surface, etc)", "Contrat-location (gaz, puits de pétrole, baux de surface, etc.)"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9614, Translate("Machine rental", "Louage de machinerie"), "OI", "I", False))
        mlstStaticList.Add(New clsGXT1163Codes(9661, Translate("Containers, Twine, Baling Wire", "Contenants et ficelles"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9662, Translate("Fertilizer and Lime", "Engrais et chaux"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9663, Translate("Pesticides", "Pesticides"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9665, Translate("Insurance Premiums (crop)", "Primes d'assurance-récolte"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9713, Translate("Veterinary Fees, Medicine, A.I. Fees", "Honoraires de vétérinaire, médicaments et frais d'insémination artificielle"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9714, Translate("Minerals and Salts", "Minéraux et sel"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9760, Translate("Machinery (Repairs, Licences, Insurance)", "Machinerie (réparations, permis, assurances)"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9764, Translate("Machinery (Gasoline, Diesel Fuel, Oil)", "Machinerie (essence, carburant diesel, huile)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9765, Translate("Machinery Lease/rental", "Contrat-location de machinerie"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9792, Translate("Advertising and marketing costs", "Publicité et marketing"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9795, Translate("Building and Fence Repairs", "Réparations de bâtiments ou de clôtures"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9796, Translate("Land Clearing and Draining", "Défrichage et drainage de terrains"), "NL", "E", False))
        ' 9798 repeats the English text of 9601, as 9826 repeats 9610 and 9896 repeats 9600. Each
        ' pair differs in its other values and stays distinct by code.
        mlstStaticList.Add(New clsGXT1163Codes(9798, Translate("Agricultural Contract Work", "Travail agricole à contrat"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9799, Translate("Electricity", "Électricité"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9801, Translate("Freight and Shipping", "Transport et envoi"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9802, Translate("Heating Fuel", "Chauffage"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9804, Translate("Other insurance premiums", "Autres assurances"), "NL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9805, Translate("Interest (Real Estate Mortgage, Other)", "Intérêts (hypothèque, immobilière et autres)"), "NL", "IE", False))
        mlstStaticList.Add(New clsGXT1163Codes(9807, Translate("Memberships/subscription fees", "Cotisations de membre de abonnements"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9808, Translate("Office expenses", "Frais de bureau"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9809, Translate("Legal and Accounting fees", "Frais comptables et juridiques"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9810, Translate("Property Taxes", "Impôts fonciers"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9811, Translate("Rent (Land, Buildings, Pastures)", "Loyer (terrains, bâtiments, pâturages)"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9815, Translate("Arm's length salaries", "Salaires versés à des personnes sans lien de dépendence"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9816, Translate("Non-arm's length salaries", "Salaires versés à des personnes avec lien de dépendence"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9819, Translate("Motor Vehicle Expenses", "Dépenses relatives aux véhicules à moteur"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9820, Translate("Small Tools", "Petit outillage"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9821, Translate("Soil Testing", "Analyse des sols"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9822, Translate("Storage/Drying", "Entreposage et séchage"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9823, Translate("Licenses/Permits", "Licences et permis"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9824, Translate("Telephone", "Téléphone"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9825, Translate("Quota rental (tobacco, dairy)", "Location de contingents (tabac, lait)"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9826, Translate("Gravel", "Gravier"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9827, Translate("Purchases of commodities resold", "Achats de produits revendus"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9829, Translate("Motor vehicle interest and leasing costs", "Intérêts et frais de location d'un véhicule à moteur"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9830, Translate("Prepared feed purchases (Ontario)", "Achat d'aliments préparés (Ontario)"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9836, Translate("Commissions and levies", "Commissions et redevances"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9896, Translate("Other (Specify):", "Autres (précisez)"), "NL", "E", False))
        ' This entry and several after it pass an empty string as the fourth value. If that value
        ' becomes AccountType, GetStaticListIncomeExpense leaves these entries out, since it keeps
        ' only non-empty AccountType values.
        mlstStaticList.Add(New clsGXT1163Codes(9934, Translate("Adjustment to business-use-of-home expense", "Rajustement des frais d'utilisation de votre résidence aux fins de l'entreprise"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9935, Translate("Allowance on Eligible Capital Property", "Déduction annuelle pour les immobilisations admissibles"), "NL", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9936, Translate("Capital Cost Allowance", "Déduction pour amortissement"), "NL", "E", False))
        mlstStaticList.Add(New clsGXT1163Codes(9937, Translate("Mandatory Inventory Adjustments/prior year", "Rajustement obligatoire de l'inventaire - année précédente"), "NL", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9938, Translate("Optional Inventory Adjustments/prior year", "Rajustement facultaif de l'inventaire - année précédente"), "NL", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9940, Translate("Other Deductions", "Autres montants à déduire"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9941, Translate("Optional Inventory Adjustments/current year", "Rajustement facultatif de l'inventaire - année courante"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9942, Translate("Mandatory Inventory Adjustments/currnet year", "Rajustement obligatoire de l'inventaire - année courante"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9944, Translate("Net Farming Income (Loss) After Adjustments", "Revenu net (perte nette) après rajustements"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9946, Translate("Net Income From Tax Return", "Revenu net (perte nette) agricole"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9953, Translate("Private insurance premiums for allowable commodities", "Prime d'assurance privée pour produits admissable privée pour produits admissible"), "EL", "E", True))
        mlstStaticList.Add(New clsGXT1163Codes(9959, Translate("Gross Farming Income", "Revenu agricole brut"), "FA", "", False))
        mlstStaticList.Add(New clsGXT1163Codes(9968, Translate("Total Farming Expenses", "Moins - Dépenses"), "FA", "", False))
        ' Last entry. Nothing sorts or removes duplicates after loading, so the cached list keeps
        ' exactly the order and contents written above.
        mlstStaticList.Add(New clsGXT1163Codes(9969, Translate("Net Farming Income (Loss) Before Adjustments", "Revenu net (perte nette) avant rajustments"), "FA", "", False))

    End Sub
#End Region

End Class
End Namespace
