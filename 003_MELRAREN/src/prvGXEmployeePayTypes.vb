''' <summary>
''' Reads and writes rows of the EmployeePayTypes table by composing SQL strings and sending them
''' through the shared glbConnections.Connection for execution, reading and counting.
''' GetSelectString fixes the six-column order that MapToObject reads by position, so every loader
''' built on a reader produces clsGXEmployeePayTypes objects the same way. Updates and deletes find
''' rows by the EmployeeID and PayTypeID pair, while RowID is assigned on insert and used for
''' lookups only. Where and order-by arguments are SQL fragments appended to the query text
''' unchanged.
''' </summary>
Friend Class prvGXEmployeePayTypes

    Public Shared Function Insert(ByRef obj As clsGXEmployeePayTypes) As Integer

        ' A new RowID is requested only when none is set, and storing it on obj lets the caller
        ' see it afterwards; a Nothing RowID also compares equal to String.Empty in VB.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If

        Dim strSQL As String
        ' Six columns are listed here and six values follow in the same order; the two lists must
        ' be kept aligned.
        strSQL = "INSERT INTO [EmployeePayTypes] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[EmployeeID],"
        strSQL = strSQL & "[PayTypeID],"
        strSQL = strSQL & "[Quantity],"
        strSQL = strSQL & "[Rate],"
        strSQL = strSQL & "[RL1BoxOSource]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.EmployeeID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.PayTypeID) & ","
        strSQL = strSQL & utlData.DbString(obj.Quantity) & ","
        strSQL = strSQL & utlData.DbString(obj.Rate) & ","
        strSQL = strSQL & utlData.DbString(obj.RL1BoxOSource) & ");"

        ' The return value is whatever Connection.Execute reports.
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Public Shared Function Update(ByRef obj As clsGXEmployeePayTypes) As Integer
        Dim strSQL As String

        ' Quantity, Rate and RL1BoxOSource are the only columns an update changes.
        strSQL = "UPDATE [EmployeePayTypes] SET "
        strSQL = strSQL & "[Quantity] = " & utlData.DbString(obj.Quantity) & ","
        strSQL = strSQL & "[Rate] = " & utlData.DbString(obj.Rate) & ","
        strSQL = strSQL & "[RL1BoxOSource] = " & utlData.DbString(obj.RL1BoxOSource)

        ' The target row is chosen by EmployeeID and PayTypeID, not RowID, so editing either ID on
        ' obj redirects the update to another pair.
        strSQL = strSQL & GetPkWhereClause(obj)
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL As String
        strSQL = GetSelectString(strWhere, strOrderBy)
        ' Removes the seven-character "SELECT " prefix and puts "SELECT TOP(n) " in front instead;
        ' with n = 10 the query begins "SELECT TOP(10) [RowID], ...". The base string must keep
        ' starting with exactly "SELECT ".
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String
        strSQL = "SELECT "
        ' Positions 0 to 5 here are the ordinals MapToObject uses.
        strSQL = strSQL & "[RowID], [EmployeeID], [PayTypeID], [Quantity], [Rate], [RL1BoxOSource] "
        strSQL = strSQL & "FROM [EmployeePayTypes]"
        ' An empty or Nothing strWhere has length 0 and adds no WHERE; the same rule applies to
        ' the sort text.
        If Len(strWhere) > 0 Then
            strSQL = strSQL & " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL = strSQL & " ORDER BY " & strOrderBy
        End If
        Return strSQL
    End Function

    Public Shared Function Exists(ByVal strEmployeeID As String, ByVal strPayTypeID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND " & _
                    "[PayTypeID] = " & utlData.DbString(strPayTypeID)
        ' Any count above zero counts as existing.
        Return (Count(strWhere) > 0)
    End Function

    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' Requires exactly one row; duplicates of a RowID would make this False.
        Return glbConnections.Connection.Count("[EmployeePayTypes]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[EmployeePayTypes]", strWhere)
    End Function

    ''' <summary>
    ''' Shared with Update and starts with a space so it can be appended straight after the SET
    ''' list.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEmployeePayTypes) As String
        Dim strWhere As String
        strWhere = " WHERE " & _
                        "[EmployeeID] = " & utlData.DbString(obj.EmployeeID) & " AND " & _
                        "[PayTypeID] = " & utlData.DbString(obj.PayTypeID)
        Return strWhere
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' intRows limits the rows through TOP(...).
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEmployeePayTypes
        Dim obj As New clsGXEmployeePayTypes
        With obj
            ' Each ordinal matches the column order of GetSelectString.
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.EmployeeID, 1)
            rdr.MapValue(.PayTypeID, 2)
            rdr.MapValue(.Quantity, 3)
            rdr.MapValue(.Rate, 4)
            rdr.MapValue(.RL1BoxOSource, 5)

        End With
        Return obj
    End Function

    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim Table As New Hashtable
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        ' The reader is closed in Finally, so it is released even if Add fails on a repeated
        ' GetListKey value.
        Try
            Do While rdr.Read()
                Dim obj As clsGXEmployeePayTypes = MapToObject(rdr)
                Table.Add(obj.GetListKey(), obj)
            Loop
        Finally
            rdr.Close()
        End Try
        Return Table
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim Table As New ArrayList
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read()
            Dim obj As clsGXEmployeePayTypes = MapToObject(rdr)
            Table.Add(obj)
        Loop
        rdr.Close()
        Return Table
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEmployeePayTypes)
        Dim Table As New List(Of clsGXEmployeePayTypes)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read()
            Table.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return Table
    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXEmployeePayTypes)
        Dim Table As New List(Of clsGXEmployeePayTypes)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read()
            Table.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return Table
    End Function

    ''' <summary>
    ''' Passing empty filter and sort returns the whole table.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXEmployeePayTypes)
        Return GetList("", "")
    End Function

    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEmployeePayTypes)
        Dim dic As New Dictionary(Of String, clsGXEmployeePayTypes)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read()
                Dim obj As clsGXEmployeePayTypes = MapToObject(rdr)
                dic.Add(obj.GetListKey(), obj)
            Loop
        Finally
            rdr.Close()
        End Try
        Return dic
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEmployeePayTypes)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    Public Shared Function GetByKey(ByVal strEmployeeID As String, ByVal strPayTypeID As String) As clsGXEmployeePayTypes
        Dim strWhere As String = String.Empty
        Dim Obj As clsGXEmployeePayTypes = Nothing

        ' Either ID being empty returns Nothing without a query.
        If strEmployeeID = String.Empty Then
            Return Nothing
        End If

        If strPayTypeID = String.Empty Then
            Return Nothing
        End If

        strWhere = "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND " & _
                    "[PayTypeID] = " & utlData.DbString(strPayTypeID)

        Dim rdr As clsDbReader = GetDataReader(strWhere, "")
        ' With several matches the last row read wins; with none, Nothing is returned.
        While rdr.Read()
            Obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return Obj
    End Function

    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEmployeePayTypes
        Dim Obj As clsGXEmployeePayTypes = Nothing
        Dim strWhere As String = String.Empty

        ' No guard for an empty RowID, so the query always runs.
        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        Dim rdr As clsDbReader = GetDataReader(strWhere, "")
        While rdr.Read()
            Obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return Obj
    End Function

    Private Shared Function DeleteByKey(ByVal strEmployeeID As String, ByVal strPayTypeID As String) As Integer
        Dim strSQL As String
        strSQL = "DELETE FROM [EmployeePayTypes] WHERE "
        strSQL = strSQL & "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND "
        strSQL = strSQL & "[PayTypeID] = " & utlData.DbString(strPayTypeID)
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXEmployeePayTypes) As Integer
        ' Every row with this EmployeeID and PayTypeID is deleted, whatever its RowID.
        Return DeleteByKey(obj.EmployeeID, obj.PayTypeID)
    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim intRows As Integer
        ' Rows are first loaded with the filter, then each is deleted by its key and the Execute
        ' results are added up; DeleteAll's empty filter makes this go through the whole table.
        For Each obj As clsGXEmployeePayTypes In GetList(strWhere, "")
            intRows += Delete(obj)
        Next
        Return intRows
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    Public Shared Function CountByEmployeeID(ByVal strEmployeeID As String) As Integer
        Return glbConnections.Connection.Count("[EmployeePayTypes]", "[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
    End Function

    Public Shared Function GetListByEmployeeID(ByVal strEmployeeID As String) As List(Of clsGXEmployeePayTypes)
        Return GetList("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")
    End Function

    Public Shared Function GetDictionaryByEmployeeID(ByVal strEmployeeID As String) As Dictionary(Of String, clsGXEmployeePayTypes)
        Return GetDictionary("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")
    End Function

    Public Shared Function DeleteByEmployeeID(ByVal strEmployeeID As String) As Integer
        ' Routed through DeleteWhere, so the employee's rows are deleted one key at a time.
        Return DeleteWhere("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
    End Function

    Public Shared Function CountByPayTypeID(ByVal strPayTypeID As String) As Integer
        Return glbConnections.Connection.Count("[EmployeePayTypes]", "[PayTypeID] = " & utlData.DbStringFK(strPayTypeID))
    End Function

    Public Shared Function GetListByPayTypeID(ByVal strPayTypeID As String) As List(Of clsGXEmployeePayTypes)
        Return GetList("[PayTypeID] = " & utlData.DbStringFK(strPayTypeID), "")
    End Function

    Public Shared Function GetDictionaryByPayTypeID(ByVal strPayTypeID As String) As Dictionary(Of String, clsGXEmployeePayTypes)
        Return GetDictionary("[PayTypeID] = " & utlData.DbStringFK(strPayTypeID), "")
    End Function

    Public Shared Function DeleteByPayTypeID(ByVal strPayTypeID As String) As Integer
        ' As with the employee variant, matching rows are loaded and then deleted individually by
        ' key.
        Return DeleteWhere("[PayTypeID] = " & utlData.DbStringFK(strPayTypeID))
    End Function

End Class
