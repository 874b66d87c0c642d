''' <summary>
''' Builds SQL text for the EmployeeManualAdjustmentsT4 table and runs it through
''' glbConnections.Connection, with every member shared. Rows are identified by EmployeeID plus
''' TaxYear for update, delete, existence and single-row reads, while RowID is generated on insert
''' when it is blank. All reads share GetSelectString, and MapToObject reads the columns by position
''' in that same order. Filtered deletes load the matching objects and remove each one by its key.
''' Unlike the RL1 provider, there is no transactional insert wrapper, so Insert runs directly on
''' the connection.
''' </summary>
Friend Class prvGXEmployeeManualAdjustmentsT4
    Public Shared Function GetManualT4AdjustmentsDictionaryForTaxYear(intTaxYear As Integer) As Dictionary(Of String, clsGXEmployeeManualAdjustmentsT4)
        ' The tax year is written as a quoted literal and the results are ordered by TaxYear; each
        ' entry is keyed by the object's GetListKey.
        Dim strFilter As String = "(TaxYear = '" & intTaxYear & "')"
        Dim strSorter As String = "[TaxYear]"
        Return GetDictionary(strFilter, strSorter)
    End Function

    Public Shared Function Insert(ByRef obj As clsGXEmployeeManualAdjustmentsT4) As Integer
        ' A blank RowID gets a new value from GetGuid, which is stored on the passed object before
        ' the INSERT text is built.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid()
        End If
        Dim strSQL As String = "INSERT INTO [EmployeeManualAdjustmentsT4] ("
        strSQL &= "[RowID],"
        strSQL &= "[EmployeeID],"
        strSQL &= "[TaxYear],"
        strSQL &= "[Box24],"
        strSQL &= "[Box26],"
        strSQL &= "[Box56]) VALUES ("
        ' The value order matches the column list; only EmployeeID uses DbStringFK. The return
        ' value is whatever Execute gives back.
        strSQL &= utlData.DbString(obj.RowID) & ","
        strSQL &= utlData.DbStringFK(obj.EmployeeID) & ","
        strSQL &= utlData.DbString(obj.TaxYear) & ","
        strSQL &= utlData.DbString(obj.Box24) & ","
        strSQL &= utlData.DbString(obj.Box26) & ","
        strSQL &= utlData.DbString(obj.Box56) & ");"
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Public Shared Function Update(ByRef obj As clsGXEmployeeManualAdjustmentsT4) As Integer
        ' Only the three box columns are written; the key columns and RowID stay as stored.
        Dim strSQL As String = "UPDATE [EmployeeManualAdjustmentsT4] SET "
        strSQL &= "[Box24] = " & utlData.DbString(obj.Box24) & ","
        strSQL &= "[Box26] = " & utlData.DbString(obj.Box26) & ","
        strSQL &= "[Box56] = " & utlData.DbString(obj.Box56)
        ' The WHERE text begins with a space, so it joins directly after the last SET value.
        strSQL &= GetPkWhereClause(obj)
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        ' The base query always starts with the seven characters "SELECT ", which Substring(7)
        ' strips so that "SELECT TOP(n) " can replace them.
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String = "SELECT "
        strSQL &= "[RowID], [EmployeeID], [TaxYear], [Box24], [Box26], [Box56] "
        strSQL &= "FROM [EmployeeManualAdjustmentsT4]"
        ' Each clause is added only when its text is non-empty, so empty arguments select every
        ' row in no set order.
        If Len(strWhere) > 0 Then
            strSQL &= " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL &= " ORDER BY " & strOrderBy
        End If
        Return strSQL
    End Function

    Public Shared Function Exists(ByVal strEmployeeID As String, ByVal intTaxYear As Integer) As Boolean
        ' Any number of matches above zero counts as existing.
        Return Count("[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND " & "[TaxYear] = " & utlData.DbString(intTaxYear)) > 0
    End Function

    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' Exactly one row must carry the RowID, so zero or several matches both give False.
        Return glbConnections.Connection.Count("[EmployeeManualAdjustmentsT4]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[EmployeeManualAdjustmentsT4]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEmployeeManualAdjustmentsT4) As String
        ' The same key pair is used by Update, so an update reaches every row that has this
        ' EmployeeID and TaxYear.
        Return " WHERE " & "[EmployeeID] = " & utlData.DbString(obj.EmployeeID) & " AND " & "[TaxYear] = " & utlData.DbString(obj.TaxYear)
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
    ''' Positions 0 to 5 must stay in step with the SELECT column list; a change to one needs the
    ''' same change to the other.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEmployeeManualAdjustmentsT4
        Dim obj As New clsGXEmployeeManualAdjustmentsT4
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.EmployeeID, 1)
            rdr.MapValue(.TaxYear, 2)
            rdr.MapValue(.Box24, 3)
            rdr.MapValue(.Box26, 4)
            rdr.MapValue(.Box56, 5)
        End With
        Return obj
    End Function

    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim rdr As clsDbReader
        Dim htbList As New Hashtable
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            Dim obj As clsGXEmployeeManualAdjustmentsT4 = MapToObject(rdr)
            ' Hashtable.Add throws when two rows give the same GetListKey, which ends the load
            ' with an exception.
            htbList.Add(obj.GetListKey(), obj)
        End While
        rdr.Close()
        Return htbList
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim rdr As clsDbReader
        Dim arlList As New ArrayList
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            Dim obj As clsGXEmployeeManualAdjustmentsT4 = MapToObject(rdr)
            arlList.Add(obj)
        End While
        rdr.Close()
        Return arlList
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEmployeeManualAdjustmentsT4)
        Dim rdr As clsDbReader
        Dim lstList As New List(Of clsGXEmployeeManualAdjustmentsT4)
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            lstList.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return lstList
    End Function

    ''' <summary>
    ''' The row cap is applied in SQL through the TOP form of GetSelectString.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXEmployeeManualAdjustmentsT4)
        Dim rdr As clsDbReader
        Dim lstList As New List(Of clsGXEmployeeManualAdjustmentsT4)
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read()
            lstList.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return lstList
    End Function

    Public Shared Function GetListAll() As List(Of clsGXEmployeeManualAdjustmentsT4)
        Return GetList("", "")
    End Function

    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEmployeeManualAdjustmentsT4)
        Dim rdr As clsDbReader
        Dim dicList As New Dictionary(Of String, clsGXEmployeeManualAdjustmentsT4)
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            Dim obj As clsGXEmployeeManualAdjustmentsT4 = MapToObject(rdr)
            ' Dictionary.Add throws on a repeated key, just as the hash table does.
            dicList.Add(obj.GetListKey(), obj)
        End While
        rdr.Close()
        Return dicList
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEmployeeManualAdjustmentsT4)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    Public Shared Function GetByKey(ByVal strEmployeeID As String, ByVal intTaxYear As Integer) As clsGXEmployeeManualAdjustmentsT4
        Dim rdr As clsDbReader
        Dim obj As clsGXEmployeeManualAdjustmentsT4 = Nothing
        ' A blank employee ID returns Nothing with no query. If more than one row matches, the
        ' last row read wins; if none match, Nothing is returned.
        If strEmployeeID = String.Empty Then Return Nothing
        rdr = GetDataReader("[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND " & "[TaxYear] = " & utlData.DbString(intTaxYear), "")
        While rdr.Read()
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEmployeeManualAdjustmentsT4
        Dim rdr As clsDbReader
        Dim obj As clsGXEmployeeManualAdjustmentsT4 = Nothing
        ' There is no guard for a blank RowID, so the query runs anyway.
        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
        While rdr.Read()
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    Private Shared Function DeleteByKey(ByVal strEmployeeID As String, ByVal intTaxYear As Integer) As Integer
        Dim strSQL As String = "DELETE FROM [EmployeeManualAdjustmentsT4] WHERE "
        strSQL &= "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND "
        strSQL &= "[TaxYear] = " & utlData.DbString(intTaxYear)
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXEmployeeManualAdjustmentsT4) As Integer
        ' The delete goes by EmployeeID and TaxYear rather than RowID, so all rows with that pair
        ' are removed.
        Return DeleteByKey(obj.EmployeeID, obj.TaxYear)
    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim intCount As Integer
        ' Matching rows are read first, then each is deleted by its key and the Execute counts are
        ' added; an empty filter, as DeleteAll passes, deletes every row.
        For Each obj As clsGXEmployeeManualAdjustmentsT4 In GetList(strWhere, "")
            intCount += Delete(obj)
        Next
        Return intCount
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    Public Shared Function CountByEmployeeID(ByVal strEmployeeID As String) As Integer
        ' The employee-based helpers format the ID with DbStringFK, while GetByKey and Exists use
        ' DbString.
        Return glbConnections.Connection.Count("[EmployeeManualAdjustmentsT4]", "[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
    End Function

    Public Shared Function GetListByEmployeeID(ByVal strEmployeeID As String) As List(Of clsGXEmployeeManualAdjustmentsT4)
        Return GetList("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")
    End Function

    Public Shared Function GetDictionaryByEmployeeID(ByVal strEmployeeID As String) As Dictionary(Of String, clsGXEmployeeManualAdjustmentsT4)
        Return GetDictionary("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")
    End Function

    Public Shared Function DeleteByEmployeeID(ByVal strEmployeeID As String) As Integer
        Return DeleteWhere("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
    End Function
End Class
