''' <summary>
''' Reads and writes rows of the EmployeeDeductions table by building SQL text and passing it to the
''' shared glbConnections.Connection, which runs statements and returns readers, datasets and
''' counts. Every query starts in GetSelectString, whose fixed column order is what MapToObject
''' reads by position, so each reader-based loader turns rows into clsGXEmployeeDeductions objects
''' the same way. Updates and deletes locate rows by the EmployeeID and DeductionID pair, while
''' RowID is filled on insert and used only for lookups. Filter and sort arguments are SQL fragments
''' appended to the query text as given.
''' </summary>
Friend Class prvGXEmployeeDeductions

    Public Shared Function Insert(ByRef obj As clsGXEmployeeDeductions) As Integer

        ' A RowID is generated only when the caller left it empty, and because it is set on obj
        ' itself the caller can read the new RowID after the insert; in VB a Nothing string also
        ' equals String.Empty, so Nothing gets a new RowID too.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If

        Dim strSQL As String
        ' The column list and the VALUES list must stay in the same order, five entries each, so
        ' adding a column means editing both halves.
        strSQL = "INSERT INTO [EmployeeDeductions] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[EmployeeID],"
        strSQL = strSQL & "[DeductionID],"
        strSQL = strSQL & "[Amount],"
        strSQL = strSQL & "[Percent]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.EmployeeID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.DeductionID) & ","
        strSQL = strSQL & utlData.DbString(obj.Amount) & ","
        strSQL = strSQL & utlData.DbString(obj.Percent) & ");"

        ' Returns whatever Connection.Execute reports for the statement.
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Public Shared Function Update(ByRef obj As clsGXEmployeeDeductions) As Integer
        Dim strSQL As String

        ' Only Amount and Percent are rewritten; RowID and both IDs are left as stored.
        strSQL = "UPDATE [EmployeeDeductions] SET "
        strSQL = strSQL & "[Amount] = " & utlData.DbString(obj.Amount) & ","
        strSQL = strSQL & "[Percent] = " & utlData.DbString(obj.Percent)

        ' The row is matched by EmployeeID and DeductionID rather than RowID, so changing either
        ' ID on obj before calling makes the update target a different pair; the clause supplies
        ' its own leading space.
        strSQL = strSQL & GetPkWhereClause(obj)
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL As String
        strSQL = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops the seven characters of "SELECT " from the base query so TOP can take
        ' their place; for 5 rows "SELECT [RowID], ..." becomes "SELECT TOP(5) [RowID], ...". This
        ' relies on the base string starting with exactly that text.
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String
        strSQL = "SELECT "
        ' MapToObject reads these columns by position 0 to 4, so their order here must change only
        ' together with it.
        strSQL = strSQL & "[RowID], [EmployeeID], [DeductionID], [Amount], [Percent] "
        strSQL = strSQL & "FROM [EmployeeDeductions]"
        ' Len returns 0 for an empty string and for Nothing, so either one leaves out the WHERE
        ' clause; ORDER BY is handled the same way.
        If Len(strWhere) > 0 Then
            strSQL = strSQL & " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL = strSQL & " ORDER BY " & strOrderBy
        End If
        Return strSQL
    End Function

    Public Shared Function Exists(ByVal strEmployeeID As String, ByVal strDeductionID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND " & _
                    "[DeductionID] = " & utlData.DbString(strDeductionID)
        ' True for one or more matching rows.
        Return (Count(strWhere) > 0)
    End Function

    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' Only exactly one match counts; zero rows or several rows with the same RowID both give
        ' False.
        Return glbConnections.Connection.Count("[EmployeeDeductions]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[EmployeeDeductions]", strWhere)
    End Function

    ''' <summary>
    ''' Used by Update; the text begins with " WHERE " so it can follow the SET list directly.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEmployeeDeductions) As String
        Dim strWhere As String
        strWhere = " WHERE " & _
                        "[EmployeeID] = " & utlData.DbString(obj.EmployeeID) & " AND " & _
                        "[DeductionID] = " & utlData.DbString(obj.DeductionID)
        Return strWhere
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' intRows is placed inside TOP(...), capping the number of rows the reader returns.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEmployeeDeductions
        Dim obj As New clsGXEmployeeDeductions
        With obj
            ' Ordinals follow the column order built in GetSelectString.
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.EmployeeID, 1)
            rdr.MapValue(.DeductionID, 2)
            rdr.MapValue(.Amount, 3)
            rdr.MapValue(.Percent, 4)

        End With
        Return obj
    End Function

    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim Table As New Hashtable
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        ' Try/Finally closes the reader even when Add throws because two rows produce the same
        ' GetListKey value.
        Try
            Do While rdr.Read()
                Dim obj As clsGXEmployeeDeductions = MapToObject(rdr)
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
            Dim obj As clsGXEmployeeDeductions = MapToObject(rdr)
            Table.Add(obj)
        Loop
        rdr.Close()
        Return Table
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEmployeeDeductions)
        Dim Table As New List(Of clsGXEmployeeDeductions)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read()
            Table.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return Table
    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXEmployeeDeductions)
        Dim Table As New List(Of clsGXEmployeeDeductions)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read()
            Table.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return Table
    End Function

    ''' <summary>
    ''' An empty filter and sort select every row, in whatever order the database returns.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXEmployeeDeductions)
        Return GetList("", "")
    End Function

    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEmployeeDeductions)
        Dim dic As New Dictionary(Of String, clsGXEmployeeDeductions)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read()
                Dim obj As clsGXEmployeeDeductions = MapToObject(rdr)
                dic.Add(obj.GetListKey(), obj)
            Loop
        Finally
            rdr.Close()
        End Try
        Return dic
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEmployeeDeductions)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    Public Shared Function GetByKey(ByVal strEmployeeID As String, ByVal strDeductionID As String) As clsGXEmployeeDeductions
        Dim strWhere As String = String.Empty
        Dim Obj As clsGXEmployeeDeductions = Nothing

        ' Empty IDs return Nothing without querying.
        If strEmployeeID = String.Empty Then
            Return Nothing
        End If

        If strDeductionID = String.Empty Then
            Return Nothing
        End If

        strWhere = "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND " & _
                    "[DeductionID] = " & utlData.DbString(strDeductionID)

        Dim rdr As clsDbReader = GetDataReader(strWhere, "")
        ' Each matching row is mapped and the last one read is returned; with no match Obj stays
        ' Nothing.
        While rdr.Read()
            Obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return Obj
    End Function

    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEmployeeDeductions
        Dim Obj As clsGXEmployeeDeductions = Nothing
        Dim strWhere As String = String.Empty

        ' Unlike GetByKey there is no empty check, so an empty RowID still runs a query and
        ' returns Nothing when no row matches.
        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        Dim rdr As clsDbReader = GetDataReader(strWhere, "")
        While rdr.Read()
            Obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return Obj
    End Function

    Private Shared Function DeleteByKey(ByVal strEmployeeID As String, ByVal strDeductionID As String) As Integer
        Dim strSQL As String
        strSQL = "DELETE FROM [EmployeeDeductions] WHERE "
        strSQL = strSQL & "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND "
        strSQL = strSQL & "[DeductionID] = " & utlData.DbString(strDeductionID)
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXEmployeeDeductions) As Integer
        ' Deletion goes by the ID pair, so every row sharing that pair is removed, not only the
        ' one carrying obj's RowID.
        Return DeleteByKey(obj.EmployeeID, obj.DeductionID)
    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim intRows As Integer
        ' Matching rows are loaded first and then deleted one at a time by key, summing the
        ' Execute results; with the empty filter that DeleteAll passes, every row is loaded and
        ' deleted this way.
        For Each obj As clsGXEmployeeDeductions In GetList(strWhere, "")
            intRows += Delete(obj)
        Next
        Return intRows
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    Public Shared Function CountByEmployeeID(ByVal strEmployeeID As String) As Integer
        Return glbConnections.Connection.Count("[EmployeeDeductions]", "[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
    End Function

    Public Shared Function GetListByEmployeeID(ByVal strEmployeeID As String) As List(Of clsGXEmployeeDeductions)
        Return GetList("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")
    End Function

    Public Shared Function GetDictionaryByEmployeeID(ByVal strEmployeeID As String) As Dictionary(Of String, clsGXEmployeeDeductions)
        Return GetDictionary("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")
    End Function

    ''' <summary>
    ''' Goes through DeleteWhere, so the rows are read and deleted key by key rather than in one
    ''' statement.
    ''' </summary>
    Public Shared Function DeleteByEmployeeID(ByVal strEmployeeID As String) As Integer
        Return DeleteWhere("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
    End Function

    Public Shared Function CountByDeductionID(ByVal strDeductionID As String) As Integer
        Return glbConnections.Connection.Count("[EmployeeDeductions]", "[DeductionID] = " & utlData.DbStringFK(strDeductionID))
    End Function

    Public Shared Function GetListByDeductionID(ByVal strDeductionID As String) As List(Of clsGXEmployeeDeductions)
        Return GetList("[DeductionID] = " & utlData.DbStringFK(strDeductionID), "")
    End Function

    Public Shared Function GetDictionaryByDeductionID(ByVal strDeductionID As String) As Dictionary(Of String, clsGXEmployeeDeductions)
        Return GetDictionary("[DeductionID] = " & utlData.DbStringFK(strDeductionID), "")
    End Function

    Public Shared Function DeleteByDeductionID(ByVal strDeductionID As String) As Integer
        Return DeleteWhere("[DeductionID] = " & utlData.DbStringFK(strDeductionID))
    End Function

    Public Shared Function EmployeeHasDeductionType(ByVal strEmployeeID As String, ByVal strDeductionType As String) As Boolean
        Dim Sql As String
        ' The join to Deductions lets the filter use the type stored on the deduction definition;
        ' the result is True when at least one of the employee's deductions has that type.
        Sql = "SELECT Count(*)" _
                    & " FROM [EmployeeDeductions]" _
                    & " INNER JOIN [Deductions] ON [EmployeeDeductions].[DeductionID] = [Deductions].[DeductionID]" _
                    & " WHERE [EmployeeDeductions].[EmployeeID] = " & utlData.DbStringFK(strEmployeeID) _
                    & " AND [Deductions].[DeductionType] = " & utlData.DbString(strDeductionType)

        Return (glbConnections.Connection.GetItemInteger(Sql) > 0)
    End Function

End Class
