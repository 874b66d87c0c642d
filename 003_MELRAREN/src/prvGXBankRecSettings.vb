''' <summary>
''' Reads and writes rows of the BankRecSettings table by building SQL text, running it on the
''' shared glbConnections.Connection and turning each result row into a clsGXBankRecSettings. Every
''' query goes through the two-argument GetSelectString, and MapToObject reads its columns by
''' position, so the readers, list builders, dictionary builders and single-row lookups all depend
''' on those two staying aligned. Writes are keyed on BankRecSettingID. Insert fills in missing IDs
''' first, Update and Delete find the row through that column, and the bulk deletes load the
''' matching rows before deleting them one at a time.
''' </summary>
Friend Class prvGXBankRecSettings

    Public Shared Function Insert(ByRef obj As clsGXBankRecSettings) As Integer

        ' Empty IDs are replaced with new GUIDs from the connection before the SQL is built, and
        ' the object keeps them. After Insert, the caller can therefore pass the same object to
        ' Update or Delete, or pass obj.BankRecSettingID to GetByKey. An ID that is already set is
        ' used as given.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.BankRecSettingID = String.Empty Then obj.BankRecSettingID = glbConnections.Connection.GetGuid()

        Dim strSQL As String = "INSERT INTO [BankRecSettings] ("

        ' The column list here and the value list below must stay in the same order, because the
        ' values are matched by position. BankAccountID is the only value formatted with
        ' DbStringFK.
        strSQL &= "[RowID]," &
            "[BankRecSettingID]," &
            "[BankAccountID]," &
            "[BankDate]," &
            "[BankBalance]) " &
            "VALUES ("

        strSQL &= utlData.DbString(obj.RowID) & "," &
            utlData.DbString(obj.BankRecSettingID) & "," &
            utlData.DbStringFK(obj.BankAccountID) & "," &
            utlData.DbString(obj.BankDate) & "," &
            utlData.DbString(obj.BankBalance) & ");"

        Return glbConnections.Connection.Execute(strSQL)
    End Function

    ''' <summary>
    ''' Only BankAccountID, BankDate and BankBalance are rewritten, and RowID and BankRecSettingID
    ''' stay as stored. The row is found by obj.BankRecSettingID, so changing that property makes
    ''' the statement target a different row or no row.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXBankRecSettings) As Integer

        Dim strSQL As String = "UPDATE [BankRecSettings] SET "

        strSQL &= "[BankAccountID] = " & utlData.DbStringFK(obj.BankAccountID) & "," &
            "[BankDate] = " & utlData.DbString(obj.BankDate) & "," &
            "[BankBalance] = " & utlData.DbString(obj.BankBalance)

        ' GetPkWhereClause begins with a space, so it can be appended straight after the last SET
        ' assignment.
        strSQL &= GetPkWhereClause(obj)

        Return glbConnections.Connection.Execute(strSQL)
    End Function

    ''' <summary>
    ''' Builds the full query, then replaces its leading "SELECT " (7 characters, hence
    ''' Substring(7)) with a TOP clause. For example, "SELECT [RowID], ... FROM [BankRecSettings]"
    ''' becomes "SELECT TOP(" + DbString(intRows) + ") [RowID], ...". This relies on the
    ''' two-argument overload always starting with "SELECT ".
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function
    ''' <summary>
    ''' strWhere and strOrderBy are SQL fragments inserted as they are after WHERE and ORDER BY. An
    ''' empty or Nothing value has Len 0 and drops that clause, which is how GetListAll and
    ''' GetDictionaryAll read the whole table. The column order here sets the ordinals that
    ''' MapToObject uses.
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String

        Dim strSQL As String = "SELECT "

        strSQL &= "[RowID], [BankRecSettingID], [BankAccountID], [BankDate], [BankBalance] "

        strSQL &= "FROM [BankRecSettings]"

        If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy

        Return strSQL

    End Function

    ''' <summary>
    ''' True when one or more rows carry this BankRecSettingID.
    ''' </summary>
    Public Shared Function Exists(strBankRecSettingID As String) As Boolean

        Dim strWhere As String = String.Empty

        strWhere = "[BankRecSettingID] = " & utlData.DbString(strBankRecSettingID)

        Return (Count(strWhere) > 0)
    End Function
    ''' <summary>
    ''' Unlike Exists, the ByBankAccountID and ByRowID checks need a count of exactly 1. If two rows
    ''' share one BankAccountID, this returns False while CountByBankAccountID returns 2.
    ''' </summary>
    Public Shared Function ExistsByBankAccountID(strBankAccountID As String) As Boolean
        Return (glbConnections.Connection.Count("[BankRecSettings]",
            "[BankAccountID] = " & utlData.DbStringFK(strBankAccountID)) = 1)
    End Function
    Public Shared Function ExistsByRowID(strRowID As String) As Boolean
        Return (glbConnections.Connection.Count("[BankRecSettings]",
            "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
    End Function

    Public Shared Function Count(strWhere As String) As Integer
        Return glbConnections.Connection.Count("[BankRecSettings]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXBankRecSettings) As String

        Return " WHERE " &
               "[BankRecSettingID] = " & utlData.DbString(obj.BankRecSettingID)

    End Function

    ''' <summary>
    ''' Returns an open reader, and the caller must Read through it and Close it, as the builders
    ''' below do.
    ''' </summary>
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)

        Return glbConnections.Connection.GetDataReader(strSQL)

    End Function
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy, intRows)

        Return glbConnections.Connection.GetDataReader(strSQL)

    End Function
    Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As System.Data.DataSet
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)

        Return glbConnections.Connection.GetDataset(strSQL)

    End Function

    ''' <summary>
    ''' Reads the current row by position, 0 through 4, following the column order of
    ''' GetSelectString; a column added or moved there must be changed here too. The caller must
    ''' already have called Read.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBankRecSettings
        Dim obj As New clsGXBankRecSettings

        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.BankRecSettingID, 1)
        rdr.MapValue(obj.BankAccountID, 2)
        rdr.MapValue(obj.BankDate, 3)
        rdr.MapValue(obj.BankBalance, 4)

        Return obj

    End Function

    ''' <summary>
    ''' Each row is keyed by obj.GetListKey(). Hashtable.Add throws on a repeated key, and the
    ''' Finally still closes the reader in that case.
    ''' </summary>
    Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
        Dim hshReturnVal As New Hashtable
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        Try
            While rdr.Read()
                Dim obj As clsGXBankRecSettings = prvGXBankRecSettings.MapToObject(rdr)
                hshReturnVal.Add(obj.GetListKey(), obj)
            End While
        Finally
            rdr.Close()
        End Try

        Return hshReturnVal

    End Function
    ''' <summary>
    ''' Same loop as GetList, but it fills an untyped ArrayList. The reader is closed once the loop
    ''' finishes.
    ''' </summary>
    Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
        Dim lstReturnVal As New ArrayList
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read()
            Dim obj As clsGXBankRecSettings = prvGXBankRecSettings.MapToObject(rdr)
            lstReturnVal.Add(obj)
        End While

        rdr.Close()

        Return lstReturnVal

    End Function
    Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXBankRecSettings)
        Dim lstReturnVal As New List(Of clsGXBankRecSettings)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read()
            lstReturnVal.Add(prvGXBankRecSettings.MapToObject(rdr))
        End While

        rdr.Close()

        Return lstReturnVal

    End Function
    ''' <summary>
    ''' Like GetList, but capped at intRows rows through the TOP overloads of GetDataReader and
    ''' GetSelectString.
    ''' </summary>
    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXBankRecSettings)
        Dim lstReturnVal As New List(Of clsGXBankRecSettings)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        While rdr.Read()
            lstReturnVal.Add(prvGXBankRecSettings.MapToObject(rdr))
        End While

        rdr.Close()

        Return lstReturnVal

    End Function
    Public Shared Function GetListAll() As List(Of clsGXBankRecSettings)
        Return GetList("", "")
    End Function
    ''' <summary>
    ''' Dictionary.Add throws ArgumentException when GetListKey repeats, and the Finally closes the
    ''' reader before the exception propagates.
    ''' </summary>
    Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXBankRecSettings)
        Dim dctReturnVal As New Dictionary(Of String, clsGXBankRecSettings)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        Try
            While rdr.Read()
                Dim obj As clsGXBankRecSettings = prvGXBankRecSettings.MapToObject(rdr)
                dctReturnVal.Add(obj.GetListKey(), obj)
            End While
        Finally
            rdr.Close()
        End Try

        Return dctReturnVal

    End Function
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBankRecSettings)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    Public Shared Function GetByKey(strBankRecSettingID As String) As clsGXBankRecSettings

        Dim objToReturn As clsGXBankRecSettings = Nothing
        Dim strWhere As String = String.Empty
        Dim rdr As clsDbReader

        ' An empty key returns Nothing without running a query. Under VB string comparison Nothing
        ' equals String.Empty, so a Nothing key takes the same early return.
        If strBankRecSettingID = String.Empty Then Return Nothing

        strWhere = "[BankRecSettingID] = " & utlData.DbString(strBankRecSettingID)
        rdr = GetDataReader(strWhere, "")

        ' Each Read overwrites objToReturn, so when several rows match the last one read is
        ' returned; when none match, the result is Nothing.
        While rdr.Read()
            objToReturn = prvGXBankRecSettings.MapToObject(rdr)
        End While

        rdr.Close()

        Return objToReturn

    End Function
    ''' <summary>
    ''' There is no empty-ID check here: the query always runs, and the result is the last matching
    ''' row or Nothing.
    ''' </summary>
    Public Shared Function GetByBankAccountID(strBankAccountID As String) As clsGXBankRecSettings

        Dim objToReturn As clsGXBankRecSettings = Nothing
        Dim strWhere As String = String.Empty
        Dim rdr As clsDbReader

        strWhere = "[BankAccountID] = " & utlData.DbString(strBankAccountID)
        rdr = GetDataReader(strWhere, "")

        While rdr.Read()
            objToReturn = prvGXBankRecSettings.MapToObject(rdr)
        End While

        rdr.Close()

        Return objToReturn

    End Function
    Public Shared Function GetByRowID(strRowID As String) As clsGXBankRecSettings

        Dim objToReturn As clsGXBankRecSettings = Nothing
        Dim strWhere As String = String.Empty
        Dim rdr As clsDbReader

        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, "")

        While rdr.Read()
            objToReturn = prvGXBankRecSettings.MapToObject(rdr)
        End While

        rdr.Close()

        Return objToReturn

    End Function

    ''' <summary>
    ''' Private. Delete, DeleteWhere, DeleteAll and DeleteByBankAccountID all end up here, one row
    ''' per call.
    ''' </summary>
    Private Shared Function DeleteByKey(strBankRecSettingID As String) As Integer

        Dim strSQL As String = "DELETE FROM [BankRecSettings] WHERE "

        strSQL &= "[BankRecSettingID] = " & utlData.DbString(strBankRecSettingID)

        Return glbConnections.Connection.Execute(strSQL)

    End Function
    Public Shared Function Delete(ByRef obj As clsGXBankRecSettings) As Integer
        Return DeleteByKey(obj.BankRecSettingID)
    End Function

    ''' <summary>
    ''' Evaluates the filter once and loads every matching row, then deletes each one by its
    ''' BankRecSettingID and adds up the Execute results. With an empty filter, as DeleteAll passes,
    ''' every row is removed with one statement per row.
    ''' </summary>
    Public Shared Function DeleteWhere(strWhere As String) As Integer
        Dim intReturnVal As Integer

        For Each obj As clsGXBankRecSettings In GetList(strWhere, "")
            intReturnVal += prvGXBankRecSettings.Delete(obj)
        Next

        Return intReturnVal
    End Function
    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' These BankAccountID wrappers build the same filter with DbStringFK and pass it to
    ''' Connection.Count, GetList, GetDictionary and DeleteWhere.
    ''' </summary>
    Public Shared Function CountByBankAccountID(strBankAccountID As String) As Integer
        Return glbConnections.Connection.Count("[BankRecSettings]",
            "[BankAccountID] = " & utlData.DbStringFK(strBankAccountID))
    End Function
    Public Shared Function GetListByBankAccountID(strBankAccountID As String) As List(Of clsGXBankRecSettings)
        Return GetList("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID), "")
    End Function
    Public Shared Function GetDictionaryByBankAccountID(strBankAccountID As String) As Dictionary(Of String, clsGXBankRecSettings)
        Return GetDictionary("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID), "")
    End Function
    Public Shared Function DeleteByBankAccountID(strBankAccountID As String) As Integer
        Return DeleteWhere("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID))
    End Function

End Class
