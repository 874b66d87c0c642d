' Reads and writes rows of the [PayTypes] table as clsGXPayTypes objects by building SQL text and
' running it on the shared glbConnections.Connection. Every read goes through GetSelectString;
' each collection builder loops over a clsDbReader, turns rows into objects with MapToObject and
' then closes the reader. Inserts, updates and single deletes identify a row by PayTypeID, and
' Insert first fills an empty RowID or PayTypeID with a new GUID. Filter and order strings from
' callers are put into the SQL exactly as given.
Namespace AEDB
Friend Class prvGXPayTypes

    ''' <summary>
    ''' obj is ByRef so any GUIDs generated here are written back into the caller's object, which
    ''' QuickInsert then returns. The value list must stay in the same position order as the column
    ''' list above it.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXPayTypes) As Integer

        Dim intReturn As Integer
        Dim strSQL As String

        ' In Visual Basic a Nothing string equals String.Empty under "=", so both a missing and an
        ' empty ID get a fresh GUID.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If

        If obj.PayTypeID = String.Empty Then
            obj.PayTypeID = glbConnections.Connection.GetGuid
        End If

        strSQL = "INSERT INTO [PayTypes] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[PayTypeID],"
        strSQL = strSQL & "[Description],"
        strSQL = strSQL & "[T4Box],"
        strSQL = strSQL & "[RL1Box],"
        strSQL = strSQL & "[ExpenseAccountID],"
        strSQL = strSQL & "[HSF],"
        strSQL = strSQL & "[WCB],"
        strSQL = strSQL & "[Vacationable],"
        strSQL = strSQL & "[IsActive]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.PayTypeID) & ","
        strSQL = strSQL & utlData.DbString(obj.Description) & ","
        strSQL = strSQL & utlData.DbString(obj.T4Box) & ","
        strSQL = strSQL & utlData.DbString(obj.RL1Box) & ","
        ' The expense account foreign key goes through DbStringFK rather than DbString, and Update
        ' and the ExpenseAccountID lookups format it the same way.
        strSQL = strSQL & utlData.DbStringFK(obj.ExpenseAccountID) & ","
        strSQL = strSQL & utlData.DbString(obj.HSF) & ","
        strSQL = strSQL & utlData.DbString(obj.WCB) & ","
        strSQL = strSQL & utlData.DbString(obj.Vacationable) & ","
        strSQL = strSQL & utlData.DbString(obj.IsActive) & ");"

        intReturn = glbConnections.Connection.Execute(strSQL)

        Return intReturn

    End Function

    ''' <summary>
    ''' Every non-key column is overwritten from obj, while RowID and PayTypeID are never changed.
    ''' The row is found by PayTypeID alone, so an object whose PayTypeID was never saved updates
    ''' nothing.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXPayTypes) As Integer

        Dim intReturn As Integer
        Dim strSQL As String

        strSQL = "UPDATE [PayTypes] SET "
        strSQL = strSQL & "[Description] = " & utlData.DbString(obj.Description) & ","
        strSQL = strSQL & "[T4Box] = " & utlData.DbString(obj.T4Box) & ","
        strSQL = strSQL & "[RL1Box] = " & utlData.DbString(obj.RL1Box) & ","
        strSQL = strSQL & "[ExpenseAccountID] = " & utlData.DbStringFK(obj.ExpenseAccountID) & ","
        strSQL = strSQL & "[HSF] = " & utlData.DbString(obj.HSF) & ","
        strSQL = strSQL & "[WCB] = " & utlData.DbString(obj.WCB) & ","
        strSQL = strSQL & "[Vacationable] = " & utlData.DbString(obj.Vacationable) & ","
        ' No trailing comma here because GetPkWhereClause supplies the next text, starting with
        ' its own leading space.
        strSQL = strSQL & "[IsActive] = " & utlData.DbString(obj.IsActive)
        strSQL = strSQL & GetPkWhereClause(obj)

        intReturn = glbConnections.Connection.Execute(strSQL)

        Return intReturn

    End Function

    ''' <summary>
    ''' Builds the normal SELECT, then swaps its opening for a TOP clause. "SELECT " is 7
    ''' characters, so Substring(7) starts at "[RowID]" and the result reads "SELECT TOP(n) [RowID],
    ''' ...". This depends on the other overload always starting with exactly "SELECT ".
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strFullSelect As String

        strFullSelect = GetSelectString(strWhere, strOrderBy)

        strFullSelect = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strFullSelect.Substring(7)

        Return strFullSelect

    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSelect As String
        strSelect = "SELECT "
        ' The column order here fixes the reader indices 0 to 9 that MapToObject uses, so the two
        ' must change together.
        strSelect = strSelect & "[RowID], [PayTypeID], [Description], [T4Box], [RL1Box], [ExpenseAccountID], [HSF], [WCB], [Vacationable], [IsActive] "
        strSelect = strSelect & "FROM [PayTypes]"

        ' Len returns 0 for Nothing as well as "", so either value leaves out the WHERE and
        ' selects all rows.
        If Len(strWhere) > 0 Then
            strSelect = strSelect & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSelect = strSelect & " ORDER BY " & strOrderBy
        End If

        Return strSelect

    End Function

    ''' <summary>
    ''' True when at least one row has this PayTypeID, found by counting through Count.
    ''' </summary>
    Public Shared Function Exists(strPayTypeID As String) As Boolean

        Dim strWhere As String = String.Empty
        strWhere = "[PayTypeID] = " & utlData.DbString(strPayTypeID)

        Return Count(strWhere) > 0

    End Function

    ''' <summary>
    ''' strWhere is a raw SQL condition. An empty string counts the whole table, as CountAll does.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[PayTypes]", strWhere)
    End Function

    ''' <summary>
    ''' The leading space lets Update append this directly after its last SET item.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXPayTypes) As String

        Dim strWhere As String = " WHERE "
        strWhere = strWhere & "[PayTypeID] = " & utlData.DbString(obj.PayTypeID)

        Return strWhere

    End Function

    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Reads the reader's current row, so the caller must already have called Read successfully.
    ''' Each index matches the column position in GetSelectString.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPayTypes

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

        Return obj

    End Function

    ''' <summary>
    ''' Returns Nothing when the object fails its own validation or when Insert reports no affected
    ''' rows. Otherwise it returns the same object with any generated IDs filled in.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXPayTypes) As clsGXPayTypes

        If (Not obj.IsValidForInsertUpdateGen()) Then
            Return Nothing
        End If

        If Insert(obj) > 0 Then
            Return obj
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Rows are keyed by GetListKey. Hashtable.Add throws if two rows produce the same key.
    ''' </summary>
    Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable

        Dim ht As New Hashtable

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            Dim objTmp As clsGXPayTypes = MapToObject(rdr)
            ht.Add(objTmp.GetListKey(), objTmp)
        End While

        rdr.Close()

        Return ht

    End Function

    Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList

        Dim lst As New ArrayList

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            Dim objTmp As clsGXPayTypes = MapToObject(rdr)
            lst.Add(objTmp)
        End While

        rdr.Close()

        Return lst

    End Function

    ''' <summary>
    ''' Returns an empty list, not Nothing, when no rows match.
    ''' </summary>
    Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXPayTypes)

        Dim obj As clsGXPayTypes
        Dim lst As New List(Of clsGXPayTypes)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            obj = MapToObject(rdr)
            lst.Add(obj)
        End While

        rdr.Close()

        Return lst

    End Function

    ''' <summary>
    ''' intRows caps the number of rows. strOrderBy decides which rows fall inside that cap.
    ''' </summary>
    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXPayTypes)

        Dim obj As clsGXPayTypes
        Dim lst As New List(Of clsGXPayTypes)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

        While rdr.Read
            obj = MapToObject(rdr)
            lst.Add(obj)
        End While

        rdr.Close()

        Return lst

    End Function

    ''' <summary>
    ''' All rows, sorted by Description.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXPayTypes)
        Return GetList("", "[Description]")
    End Function

    ''' <summary>
    ''' Dictionary.Add throws on a duplicate GetListKey value, so the keys must be unique across the
    ''' selected rows.
    ''' </summary>
    Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXPayTypes)

        Dim dic As New Dictionary(Of String, clsGXPayTypes)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            Dim objTmp As clsGXPayTypes = MapToObject(rdr)
            dic.Add(objTmp.GetListKey(), objTmp)
        End While

        rdr.Close()

        Return dic

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXPayTypes)
        Return GetDictionary("", "[Description]")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' An empty or Nothing ID returns Nothing without querying. The loop keeps the last row read,
    ''' so the result is Nothing when no row matches.
    ''' </summary>
    Public Shared Function GetByKey(strPayTypeID As String) As clsGXPayTypes

        Dim obj As clsGXPayTypes = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strPayTypeID = String.Empty Then
            Return Nothing
        End If

        strWhere = "[PayTypeID] = " & utlData.DbString(strPayTypeID)
        rdr = GetDataReader(strWhere, "")

        While rdr.Read
            obj = MapToObject(rdr)
        End While

        rdr.Close()

        Return obj

    End Function

    ''' <summary>
    ''' Description is matched exactly. If several rows share it, the last one read is returned, and
    ''' with no ORDER BY the query does not fix which one that is.
    ''' </summary>
    Public Shared Function GetByDescription(strDescription As String) As clsGXPayTypes

        Dim obj As clsGXPayTypes = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[Description] = " & utlData.DbString(strDescription)
        rdr = GetDataReader(strWhere, "")

        While rdr.Read
            obj = MapToObject(rdr)
        End While

        rdr.Close()

        Return obj

    End Function

    ''' <summary>
    ''' Unlike GetByKey there is no empty-value check, so an empty RowID still runs the query and
    ''' returns Nothing unless a row matches it.
    ''' </summary>
    Public Shared Function GetByRowID(strRowID As String) As clsGXPayTypes

        Dim obj As clsGXPayTypes = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, "")

        While rdr.Read
            obj = MapToObject(rdr)
        End While

        rdr.Close()

        Return obj

    End Function

    ''' <summary>
    ''' Reached only through Delete. It returns the count that Execute reports for the single-key
    ''' DELETE.
    ''' </summary>
    Private Shared Function DeleteByKey(strPayTypeID As String) As Integer

        Dim intReturn As Integer
        Dim strSQL As String

        strSQL = "DELETE FROM [PayTypes] WHERE "
        strSQL = strSQL & "[PayTypeID] = " & utlData.DbString(strPayTypeID)

        intReturn = glbConnections.Connection.Execute(strSQL)

        Return intReturn

    End Function

    Public Shared Function Delete(ByRef obj As clsGXPayTypes) As Integer
        Return DeleteByKey(obj.PayTypeID)
    End Function

    ''' <summary>
    ''' Loads every matching row first, then issues one DELETE per row by PayTypeID and adds up the
    ''' returned counts. For example, three matching rows that each delete one row give 3. An empty
    ''' filter removes every row, which is what DeleteAll relies on.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim intReturn As Integer

        For Each obj As clsGXPayTypes In GetList(strWhere, "")
            intReturn += Delete(obj)
        Next

        Return intReturn

    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' Counts pay types pointing at one expense account, with the ID formatted the same way as in
    ''' Insert and Update.
    ''' </summary>
    Public Shared Function CountByExpenseAccountID(strExpenseAccountID As String) As Integer
        Return glbConnections.Connection.Count("[PayTypes]", "[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID))
    End Function

    Public Shared Function GetListByExpenseAccountID(strExpenseAccountID As String) As List(Of clsGXPayTypes)
        Return GetList("[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID), "[Description]")
    End Function

    ''' <summary>
    ''' No ORDER BY here, unlike GetListByExpenseAccountID. Order does not matter for a dictionary
    ''' keyed by GetListKey.
    ''' </summary>
    Public Shared Function GetDictionaryByExpenseAccountID(strExpenseAccountID As String) As Dictionary(Of String, clsGXPayTypes)
        Return GetDictionary("[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID), "")
    End Function

    Public Shared Function DeleteByExpenseAccountID(strExpenseAccountID As String) As Integer
        Return DeleteWhere("[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID))
    End Function

    ''' <summary>
    ''' Only rows whose IsActive equals the formatted True value, sorted by Description.
    ''' </summary>
    Public Shared Function GetArrayListActive() As ArrayList
        Return GetArrayList("IsActive = " & utlData.DbString(True), "Description")
    End Function

    Public Shared Function GetArrayListAll() As ArrayList
        Return GetArrayList("", "Description")
    End Function

    Public Shared Function GetHashTableAll() As Hashtable
        Return GetHashTable("", "Description")
    End Function
End Class
End Namespace
