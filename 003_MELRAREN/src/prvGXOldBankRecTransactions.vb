''' <summary>
''' Provides data access for the OldBankRecTransactions table by building SQL text and passing it to
''' Connection. Values are formatted with DbString or DbStringFK, while caller-supplied where and
''' order-by fragments are inserted verbatim. Reads follow one path: GetSelectString builds the
''' query, GetDataReader runs it, and MapToObject turns each row into an object for the list,
''' dictionary, hashtable and single-row helpers. Insert and Update locate rows by OldTransactionID.
''' Delete first removes the related rows through
''' prvGXOldBankRecTransactionDetails.DeleteByOldTransactionID, so every bulk delete here goes row
''' by row through Delete.
''' </summary>
Friend Class prvGXOldBankRecTransactions

    ''' <summary>
    ''' When RowID or OldTransactionID is empty, it is filled with a new GUID before the SQL is
    ''' built. The generated values are written onto the passed object, so the caller can read the
    ''' new keys afterwards. The return value is whatever Connection.Execute reports.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXOldBankRecTransactions) As Integer
        If obj.RowID = String.Empty Then
            obj.RowID = Connection.GetGuid
        End If
        If obj.OldTransactionID = String.Empty Then
            obj.OldTransactionID = Connection.GetGuid
        End If

        Dim strSQL As String
        
        strSQL = "INSERT INTO [OldBankRecTransactions] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[OldTransactionID],"
        strSQL = strSQL & "[TransactionDate],"
        strSQL = strSQL & "[Reference]"
        strSQL = strSQL & ") VALUES ("
        strSQL = strSQL & DbString(obj.RowID) & ","
        strSQL = strSQL & DbString(obj.OldTransactionID) & ","
        strSQL = strSQL & DbString(obj.TransactionDate) & ","
        strSQL = strSQL & DbString(obj.Reference) & ");"

        Insert = Connection.Execute(strSQL)

    End Function

    ''' <summary>
    ''' Only TransactionDate and Reference are rewritten. The row is matched on OldTransactionID by
    ''' GetPkWhereClause, so an object whose key is not in the table changes nothing, and RowID is
    ''' never updated.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXOldBankRecTransactions) As Integer
        Dim strSQL As String

        strSQL = "UPDATE [OldBankRecTransactions] SET "
        strSQL = strSQL & "[TransactionDate] = " & DbString(obj.TransactionDate) & ","
        strSQL = strSQL & "[Reference] = " & DbString(obj.Reference)

        strSQL = strSQL & GetPkWhereClause(obj)

        Update = Connection.Execute(strSQL)

    End Function

    ''' <summary>
    ''' Builds the normal query, then drops its first seven characters, "SELECT ", and prefixes
    ''' "SELECT TOP(n) ". This depends on the two-argument overload always beginning with exactly
    ''' that text.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        GetSelectString = GetSelectString(strWhere, strOrderBy)
        GetSelectString = "SELECT TOP(" & DbString(intRows) & ") " & GetSelectString.Substring(7)
    End Function

    ''' <summary>
    ''' An empty strWhere or strOrderBy leaves that clause out, so ("", "") selects every row. The
    ''' column order here fixes the ordinals that MapToObject reads.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        GetSelectString = "SELECT "
        GetSelectString = GetSelectString & "[RowID], [OldTransactionID], [TransactionDate], [Reference] "
        GetSelectString = GetSelectString & "FROM [OldBankRecTransactions]"
        If Len(strWhere) > 0 Then
            GetSelectString = GetSelectString & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            GetSelectString = GetSelectString & " ORDER BY " & strOrderBy
        End If

    End Function

    ''' <summary>
    ''' True when one or more rows carry the given OldTransactionID.
    ''' </summary>
    Public Shared Function Exists(ByVal strOldTransactionID As String) As Boolean
        Dim sCriteria As String = String.Empty
        sCriteria = "[OldTransactionID] = " & DbString(strOldTransactionID)
        Exists = (Count(sCriteria) > 0)
    End Function

    ''' <summary>
    ''' True only when exactly one row matches, so zero matches or duplicates both give False.
    ''' </summary>
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ExistsByRowID = (Connection.Count("[OldBankRecTransactions]", "[RowID] = " & DbStringFK(strRowID)) = 1)
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Count = Connection.Count("[OldBankRecTransactions]", strWhere)
    End Function

    ''' <summary>
    ''' The leading space lets this be appended directly after the SET list in Update.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXOldBankRecTransactions) As String
        GetPkWhereClause = " WHERE " _
                    & "[OldTransactionID] = " & DbString(obj.OldTransactionID)
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        GetDataSet = Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Reads by position: ordinals 0 to 3 correspond to RowID, OldTransactionID, TransactionDate
    ''' and Reference in GetSelectString's column list. Reordering those columns requires changing
    ''' these indices too.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXOldBankRecTransactions
        MapToObject = New clsGXOldBankRecTransactions
        With rdr
            .MapValue(MapToObject.RowID, 0)
            .MapValue(MapToObject.OldTransactionID, 1)
            .MapValue(MapToObject.TransactionDate, 2)
            .MapValue(MapToObject.Reference, 3)
        End With
    End Function

    ''' <summary>
    ''' Keys entries by GetListKey. Hashtable.Add throws on a repeated key, and the Finally block
    ''' still closes the reader in that case.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim rdr As clsDbReader

        GetHashTable = New Hashtable
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                Dim obj As clsGXOldBankRecTransactions
                obj = MapToObject(rdr)
                GetHashTable.Add(obj.GetListKey, obj)
            End While
        Finally
            rdr.Close()
        End Try
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim rdr As clsDbReader

        GetArrayList = New ArrayList
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            Dim obj As clsGXOldBankRecTransactions
            obj = MapToObject(rdr)
            GetArrayList.Add(obj)
        End While
        rdr.Close()
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXOldBankRecTransactions)
        Dim rdr As clsDbReader

        GetList = New List(Of clsGXOldBankRecTransactions)
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            GetList.Add(MapToObject(rdr))
        End While
        rdr.Close()
    End Function

    ''' <summary>
    ''' Same as GetList, but the row count is capped through the TOP overload of GetSelectString.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXOldBankRecTransactions)
        Dim rdr As clsDbReader

        GetTopList = New List(Of clsGXOldBankRecTransactions)
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            GetTopList.Add(MapToObject(rdr))
        End While
        rdr.Close()
    End Function

    Public Shared Function GetListAll() As List(Of clsGXOldBankRecTransactions)
        Return GetList("", "")
    End Function

    ''' <summary>
    ''' Dictionary.Add throws if two rows share a GetListKey. The Finally block closes the reader
    ''' even then.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXOldBankRecTransactions)
        Dim rdr As clsDbReader

        GetDictionary = New Dictionary(Of String, clsGXOldBankRecTransactions)
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                Dim obj As clsGXOldBankRecTransactions
                obj = MapToObject(rdr)
                GetDictionary.Add(obj.GetListKey, obj)
            End While
        Finally
            rdr.Close()
        End Try
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXOldBankRecTransactions)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' An empty ID returns Nothing without querying. The loop keeps overwriting obj, so if several
    ''' rows matched, the last one read is returned; no match returns Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strOldTransactionID As String) As clsGXOldBankRecTransactions
        Dim rdr As clsDbReader
        Dim obj As clsGXOldBankRecTransactions = Nothing
        Dim sCriteria As String = String.Empty

        If strOldTransactionID = String.Empty Then Return Nothing

        rdr = GetDataReader("[OldTransactionID] = " & DbString(strOldTransactionID), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' Like GetByKey, it returns the last matching row or Nothing, but it has no empty-argument
    ''' shortcut.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXOldBankRecTransactions
        Dim rdr As clsDbReader
        Dim obj As clsGXOldBankRecTransactions = Nothing
        Dim sCriteria As String = String.Empty

        rdr = GetDataReader("[RowID] = " & DbString(strRowID), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' Kept private so outside callers go through Delete, which clears the detail rows first.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strOldTransactionID As String) As Integer
        Dim strSQL As String

        strSQL = "DELETE FROM [OldBankRecTransactions] WHERE "
        strSQL = strSQL & "[OldTransactionID] = " & DbString(strOldTransactionID)

        DeleteByKey = Connection.Execute(strSQL)

    End Function

    ''' <summary>
    ''' Detail rows are deleted before the header. The returned count comes only from the header
    ''' delete.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXOldBankRecTransactions) As Integer

        Call prvGXOldBankRecTransactionDetails.DeleteByOldTransactionID(obj.OldTransactionID)

        Delete = DeleteByKey(obj.OldTransactionID)

    End Function

    ''' <summary>
    ''' The whole matching list is loaded before any delete runs, and each row goes through Delete
    ''' so its details are removed too. The result is the sum of the header counts; for example, 3
    ''' matches each deleting 1 row returns 3. An empty strWhere removes every row.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        For Each obj As clsGXOldBankRecTransactions In GetList(strWhere, "")
            DeleteWhere += Delete(obj)
        Next obj
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' Selects headers with at least one row in OldBankRecTransactionDetails for the given
    ''' AccountID, using an IN subquery on OldTransactionID.
    ''' </summary>
    Public Shared Function GetListContainingAccount(ByVal strAccountID As String) As List(Of clsGXOldBankRecTransactions)
        Return GetList("[OldTransactionID] IN (SELECT [OldTransactionID] FROM [OldBankRecTransactionDetails] WHERE [AccountID] = " & DbString(strAccountID) & ")", "")
    End Function

    ''' <summary>
    ''' Removes every header with no detail row sharing its OldTransactionID, via a correlated NOT
    ''' EXISTS. The Execute result is discarded.
    ''' </summary>
    Public Shared Sub DeleteOrphans()
        Dim strSQL As String

        strSQL = "DELETE FROM [OldBankRecTransactions] "
        strSQL = strSQL & "WHERE NOT (EXISTS (SELECT NULL FROM [OldBankRecTransactionDetails] WHERE [OldBankRecTransactionDetails].[OldTransactionID] = [OldBankRecTransactions].[OldTransactionID]));"

        Connection.Execute(strSQL)
    End Sub

End Class
