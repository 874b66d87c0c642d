''' <summary>
''' Reads and writes rows of the EnterpriseSplits table by building SQL text and running it through
''' glbConnections.Connection; each row holds a Percent for one AccountID and EnterpriseID pair.
''' Every read passes through GetSelectString, then GetDataReader, then MapToObject. MapToObject
''' reads columns by position 0 to 3, so it must stay in step with the SELECT column order. Updates
''' and deletes are keyed on the AccountID plus EnterpriseID pair, while RowID is only set on insert
''' and used for lookups. The shared methods keep no state between calls.
''' </summary>
Friend Class prvGXEnterpriseSplits
    ''' <summary>
    ''' A blank RowID is filled with a new GUID from the connection before the SQL is built, and
    ''' because obj is passed ByRef the caller sees that value afterwards. AccountID and
    ''' EnterpriseID go through DbStringFK, while RowID and Percent use DbString.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXEnterpriseSplits) As Integer
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        Dim strSQL As String = "INSERT INTO [EnterpriseSplits] ("
        strSQL &= "[RowID],"
        strSQL &= "[AccountID],"
        strSQL &= "[EnterpriseID],"
        strSQL &= "[Percent]) VALUES ("
        strSQL &= utlData.DbString(obj.RowID) & ","
        strSQL &= utlData.DbStringFK(obj.AccountID) & ","
        strSQL &= utlData.DbStringFK(obj.EnterpriseID) & ","
        strSQL &= utlData.DbString(obj.Percent) & ");"
        Return glbConnections.Connection.Execute(strSQL)
    End Function
    ''' <summary>
    ''' Only Percent is rewritten. GetPkWhereClause uses AccountID and EnterpriseID as the key, so
    ''' changing either on obj makes the statement target a different pair instead of moving the
    ''' row. RowID is neither changed nor used to find the row.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXEnterpriseSplits) As Integer
        Dim strSQL As String = "UPDATE [EnterpriseSplits] SET "
        strSQL &= "[Percent] = " & utlData.DbString(obj.Percent)
        strSQL &= GetPkWhereClause(obj)
        Return glbConnections.Connection.Execute(strSQL)
    End Function
    ''' <summary>
    ''' Builds the unlimited SELECT and then swaps its leading "SELECT " (7 characters, hence
    ''' Substring(7)) for "SELECT TOP(n) ". For intRows 10 the text starts with SELECT TOP( followed
    ''' by DbString(10) and the column list. The two-argument overload must therefore keep exactly
    ''' that 7-character opening.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function

    ''' <summary>
    ''' An empty strWhere or strOrderBy adds no clause, so ("", "") selects every row. Both
    ''' arguments are appended as raw SQL text.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String = "SELECT "
        strSQL &= "[RowID], [AccountID], [EnterpriseID], [Percent] "
        strSQL &= "FROM [EnterpriseSplits]"
        If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy
        Return strSQL
    End Function
    ''' <summary>
    ''' True when at least one row has this AccountID and EnterpriseID pair; it tests the same two
    ''' conditions as GetByKey and GetPkWhereClause.
    ''' </summary>
    Public Shared Function Exists(ByVal strAccountID As String, ByVal strEnterpriseID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[AccountID] = " & utlData.DbString(strAccountID) & " AND " _
                 & "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        Return Count(strWhere) > 0
    End Function

    ''' <summary>
    ''' Compares the count with exactly 1, so it returns False both when no row has the RowID and
    ''' when more than one does.
    ''' </summary>
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        Return glbConnections.Connection.Count("[EnterpriseSplits]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[EnterpriseSplits]", strWhere)
    End Function
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEnterpriseSplits) As String
        Return " WHERE " _
                & "[AccountID] = " & utlData.DbString(obj.AccountID) & " AND " _
                & "[EnterpriseID] = " & utlData.DbString(obj.EnterpriseID)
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
    ''' Column indexes 0 to 3 follow the order written in GetSelectString (RowID, AccountID,
    ''' EnterpriseID, Percent). Each reader here calls this on the current row after a successful
    ''' Read.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEnterpriseSplits
        Dim obj As New clsGXEnterpriseSplits
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.AccountID, 1)
        rdr.MapValue(obj.EnterpriseID, 2)
        rdr.MapValue(obj.Percent, 3)
        Return obj
    End Function
    ''' <summary>
    ''' Keys come from GetListKey. Hashtable.Add throws when two rows give the same key, and the
    ''' Finally still closes the reader in that case.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim objList As New Hashtable
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                Dim obj As clsGXEnterpriseSplits = MapToObject(rdr)
                objList.Add(obj.GetListKey, obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return objList

    End Function
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim objList As New ArrayList
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            Dim obj As clsGXEnterpriseSplits = MapToObject(rdr)
            objList.Add(obj)
        End While
        rdr.Close()
        Return objList

    End Function
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEnterpriseSplits)
        Dim objList As New List(Of clsGXEnterpriseSplits)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objList.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return objList
    End Function
    ''' <summary>
    ''' The limit comes from the TOP(n) form of GetSelectString. Since strOrderBy is applied
    ''' together with TOP, it decides which n rows are returned.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXEnterpriseSplits)
        Dim objList As New List(Of clsGXEnterpriseSplits)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            objList.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return objList
    End Function

    Public Shared Function GetListAll() As List(Of clsGXEnterpriseSplits)
        Return GetList("", "")
    End Function

    ''' <summary>
    ''' Dictionary.Add throws on a repeated GetListKey value, and the Finally closes the reader
    ''' whether or not that happens.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEnterpriseSplits)
        Dim objList As New Dictionary(Of String, clsGXEnterpriseSplits)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                Dim obj As clsGXEnterpriseSplits = MapToObject(rdr)
                objList.Add(obj.GetListKey, obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return objList

    End Function
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEnterpriseSplits)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function
    ''' <summary>
    ''' Returns Nothing without querying when either key part is empty. The loop overwrites objRet
    ''' on each Read, so if several rows match, the last one read is returned. With no match, objRet
    ''' stays Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strAccountID As String, ByVal strEnterpriseID As String) As clsGXEnterpriseSplits
        Dim strWhere As String
        Dim objRet As clsGXEnterpriseSplits = Nothing
        Dim strOrderBy As String = String.Empty
        If strAccountID = String.Empty Then Return Nothing
        If strEnterpriseID = String.Empty Then Return Nothing

        strWhere = "[AccountID] = " & utlData.DbString(strAccountID) & " AND " _
                 & "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objRet = MapToObject(rdr)
        End While
        rdr.Close()
        Return objRet

    End Function

    ''' <summary>
    ''' Unlike GetByKey, this has no empty check. A RowID that matches nothing gives Nothing, and
    ''' with several matches the last row read wins.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEnterpriseSplits
        Dim objRet As clsGXEnterpriseSplits = Nothing
        Dim strOrderBy As String = String.Empty

        Dim rdr As clsDbReader = GetDataReader("[RowID] = " & utlData.DbString(strRowID), strOrderBy)
        While rdr.Read
            objRet = MapToObject(rdr)
        End While
        rdr.Close()
        Return objRet

    End Function

    ''' <summary>
    ''' Deletes by the AccountID and EnterpriseID pair, so every row sharing that pair is removed,
    ''' whatever its RowID.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strAccountID As String, ByVal strEnterpriseID As String) As Integer
        Dim strSQL As String = "DELETE FROM [EnterpriseSplits] WHERE "
        strSQL &= "[AccountID] = " & utlData.DbString(strAccountID) & " AND "
        strSQL &= "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXEnterpriseSplits) As Integer
        Return DeleteByKey(obj.AccountID, obj.EnterpriseID)
    End Function
    ''' <summary>
    ''' Loads the matching rows first, then deletes each by its key pair and sums the Execute
    ''' results. With an empty strWhere, as DeleteAll passes, this walks the whole table with one
    ''' statement per row. If two loaded rows share a pair, the first Delete removes both and the
    ''' second finds nothing left.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim intRet As Integer
        For Each obj As clsGXEnterpriseSplits In GetList(strWhere, "")
            intRet += Delete(obj)
        Next
        Return intRet
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function
    Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
        Return glbConnections.Connection.Count("[EnterpriseSplits]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function

    Public Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXEnterpriseSplits)
        Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function

    Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXEnterpriseSplits)
        Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function
    ''' <summary>
    ''' Goes through DeleteWhere, so the account's rows are read first and then deleted one by one
    ''' by key pair.
    ''' </summary>
    Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
        Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function
    Public Shared Function CountByEnterpriseID(ByVal strEnterpriseID As String) As Integer
        Return glbConnections.Connection.Count("[EnterpriseSplits]", "[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID))
    End Function

    Public Shared Function GetListByEnterpriseID(ByVal strEnterpriseID As String) As List(Of clsGXEnterpriseSplits)
        Return GetList("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID), "")
    End Function

    Public Shared Function GetDictionaryByEnterpriseID(ByVal strEnterpriseID As String) As Dictionary(Of String, clsGXEnterpriseSplits)
        Return GetDictionary("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID), "")
    End Function
    Public Shared Function DeleteByEnterpriseID(ByVal strEnterpriseID As String) As Integer
        Return DeleteWhere("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID))
    End Function
    ''' <summary>
    ''' Counts one enterprise's rows whose Percent differs from the decimal zero 0D, so rows with
    ''' Percent 0 are left out of the count.
    ''' </summary>
    Public Shared Function CountByNonZero(ByVal strEnterpriseID As String) As Integer
        Return Count("[EnterpriseID] = " & utlData.DbString(strEnterpriseID) _
                          & " AND [Percent] <> " & utlData.DbString(0D))

    End Function
    ''' <summary>
    ''' An empty list returns an empty dictionary before any SQL is built, which avoids an empty IN
    ''' () list. Otherwise the query groups the splits of the listed enterprises by AccountID and
    ''' sums Percent. An account with 40 in one listed enterprise and 60 in another yields 100.
    ''' Accounts with no split in any listed enterprise are absent from the result.
    ''' </summary>
    Public Shared Function GetAccountsSplitsSummaryDictionary(ByVal lstEnterpriseIDs As List(Of String)) As Dictionary(Of String, Decimal)

        Dim strSQL As String
        Dim strWhereInClause As String = String.Empty

        If lstEnterpriseIDs.Count = 0 Then Return New Dictionary(Of String, Decimal)

        ' Each ID is written with DbString, with a comma placed before every ID except the
        ' first one written.
        For Each strEnterpriseID As String In lstEnterpriseIDs
            If strWhereInClause <> String.Empty Then strWhereInClause &= ","
            strWhereInClause &= utlData.DbString(strEnterpriseID)
        Next

        strSQL = "SELECT "
        strSQL &= "    [AccountId], SUM([Percent]) "
        strSQL &= "FROM  "
        strSQL &= "    [EnterpriseSplits] "
        strSQL &= "WHERE  "
        strSQL &= "    [EnterpriseID] IN (" & strWhereInClause & ")  "
        strSQL &= "GROUP BY  "
        strSQL &= "    [AccountID] "

        Return glbConnections.Connection.GetStringDecimalDictionary(strSQL)

    End Function

End Class
