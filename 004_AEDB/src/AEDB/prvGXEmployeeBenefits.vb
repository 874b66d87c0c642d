' Reads and writes rows of the EmployeeBenefits table, which pairs an employee with a benefit and
' an amount, by building SQL text for glbConnections.Connection. A row is identified by EmployeeID
' and BenefitID together: Exists, GetByKey, Update and DeleteByKey all filter on both, while RowID
' is only generated on insert and is searched by GetByRowID. Reads go through GetSelectString and
' MapToObject, whose column order and ordinals 0 to 3 must stay aligned. Each collection method
' opens a reader, maps each row and closes it. DeleteWhere reads the matching rows, then deletes
' each by its pair of ids.
Namespace AEDB
Friend Class prvGXEmployeeBenefits

#Region "Generated code, do not modify"

#Region "Insert"

    ''' <summary>
    ''' Only RowID is generated when empty. EmployeeID and BenefitID must already be set by the
    ''' caller, since they form the key that Update and Delete search on. Returns Execute's result,
    ''' which QuickInsert compares with zero.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXEmployeeBenefits) As Integer

        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid()
        End If

        Dim strSQL As String

        strSQL = "INSERT INTO [EmployeeBenefits] ("
        strSQL += "[RowID],"
        strSQL += "[EmployeeID],"
        strSQL += "[BenefitID],"
        ' The column list and the value list are matched by position and must change together.
        strSQL += "[Amount]) VALUES ("

        strSQL += utlData.DbString(obj.RowID) & ","
        ' The two id columns are written through DbStringFK, the formatter the FK lookup methods
        ' also use for these columns.
        strSQL += utlData.DbStringFK(obj.EmployeeID) & ","
        strSQL += utlData.DbStringFK(obj.BenefitID) & ","
        strSQL += utlData.DbString(obj.Amount) & ");"

        Return glbConnections.Connection.Execute(strSQL)

    End Function

#End Region

#Region "Update"

    ''' <summary>
    ''' Amount is the only column that can change. Because both ids sit in the WHERE clause, moving
    ''' an amount to another employee or benefit means deleting the row and inserting a new one.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXEmployeeBenefits) As Integer

        Dim strSQL As String = "UPDATE [EmployeeBenefits] SET "
        strSQL += "[Amount] = " & utlData.DbString(obj.Amount)

        strSQL += GetPkWhereClause(obj)

        Return glbConnections.Connection.Execute(strSQL)

    End Function

#End Region

#Region "GetSelectString"

    ''' <summary>
    ''' Drops the seven characters of "SELECT " and puts "SELECT TOP(" + DbString(intRows) + ") " in
    ''' their place, so the column list, WHERE and ORDER BY stay unchanged.
    ''' </summary>
    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As String

        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7) 'chop off SELECT, and add TOP Rows
        Return strSQL

    End Function

    ''' <summary>
    ''' An empty strWhere or strOrderBy leaves that clause out; MapToObject reads the columns here
    ''' at ordinals 0 to 3.
    ''' </summary>
    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL += "[RowID], [EmployeeID], [BenefitID], [Amount] "
        strSQL += "FROM [EmployeeBenefits]"
        If Len(strWhere) > 0 Then
            strSQL += " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL += " ORDER BY " & strOrderBy
        End If
        Return strSQL

    End Function

#End Region

#Region "Exists"

    ''' <summary>
    ''' Both ids must match the same row; a count above zero means this employee already has this
    ''' benefit.
    ''' </summary>
    Public Shared Function Exists(ByVal strEmployeeID As String, ByVal strBenefitID As String) As Boolean

        Dim strWhere As String = String.Empty

        strWhere = "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND "
        strWhere += "[BenefitID] = " & utlData.DbString(strBenefitID)

        Return (Count(strWhere) > 0)

    End Function

#End Region

#Region "Count"

    Public Shared Function Count(ByVal strWhere As String) As Integer

        Return glbConnections.Connection.Count("[EmployeeBenefits]", strWhere)

    End Function

#End Region

#Region "GetPkWhereClause"

    ''' <summary>
    ''' Starts with a space so it can be appended straight after the SET list in Update.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEmployeeBenefits) As String

        Dim strWhere As String = " WHERE "
        strWhere += "[EmployeeID] = " & utlData.DbString(obj.EmployeeID) & " AND "
        strWhere += "[BenefitID] = " & utlData.DbString(obj.BenefitID)

        Return strWhere

    End Function

#End Region

#Region "GetDataReader"

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function

#End Region

#Region "GetDataSet"

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function

#End Region

#Region "MapToObject"

    ''' <summary>
    ''' The ordinals run RowID, EmployeeID, BenefitID, Amount, following GetSelectString.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEmployeeBenefits

        Dim obj As New clsGXEmployeeBenefits

        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.EmployeeID, 1)
        rdr.MapValue(obj.BenefitID, 2)
        rdr.MapValue(obj.Amount, 3)

        Return obj

    End Function

#End Region

#Region "QuickInsert"

    ''' <summary>
    ''' Returns the object when validation passes and Insert reports a row written; otherwise
    ''' Nothing, with no write attempted if validation fails.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXEmployeeBenefits) As clsGXEmployeeBenefits

        If Not obj.IsValidForInsertUpdateGen() Then
            Return Nothing
        End If

        If prvGXEmployeeBenefits.Insert(obj) > 0 Then
            Return obj
        Else
            Return Nothing
        End If

    End Function

#End Region
    
#Region "GetHashTable"

    ''' <summary>
    ''' Hashtable.Add throws if two rows share a GetListKey; Finally still closes the reader.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim ht As New Hashtable
        Dim rdr As clsDbReader

        Dim obj As clsGXEmployeeBenefits
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read
                obj = MapToObject(rdr)
                ht.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try
        Return ht

    End Function

#End Region

#Region "GetArrayList"

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim listObjects As New ArrayList
        Dim rdr As clsDbReader

        Dim obj As clsGXEmployeeBenefits
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            listObjects.Add(obj)
        Loop
        rdr.Close()
        Return listObjects

    End Function

#End Region

#Region "GetList"

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEmployeeBenefits)

        Dim listObjects As New List(Of clsGXEmployeeBenefits)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            listObjects.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return listObjects

    End Function

    ''' <summary>
    ''' Which rows survive the TOP limit depends on strOrderBy; with an empty order they come in
    ''' whatever order the database returns.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As List(Of clsGXEmployeeBenefits)

        Dim listObjects As New List(Of clsGXEmployeeBenefits)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            listObjects.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return listObjects

    End Function

    ''' <summary>
    ''' No ORDER BY is added, so the rows come back in database order.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXEmployeeBenefits)

        Return GetList("", "")

    End Function

#End Region

#Region "GetDictionary"

    ''' <summary>
    ''' Dictionary.Add throws on a repeated GetListKey, and Finally closes the reader before the
    ''' exception leaves.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEmployeeBenefits)

        Dim dct As New Dictionary(Of String, clsGXEmployeeBenefits)
        Dim rdr As clsDbReader

        Dim obj As clsGXEmployeeBenefits
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read
                obj = MapToObject(rdr)
                dct.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try
        Return dct

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEmployeeBenefits)

        Return GetDictionary("", "")

    End Function

#End Region

#Region "CountAll"

    Public Shared Function CountAll() As Integer

        Return Count("")

    End Function

#End Region
    
#Region "GetByKey"

    ''' <summary>
    ''' An empty value for either id returns Nothing without a query. If more than one row matches
    ''' the pair, the last row read is kept.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strEmployeeID As String, ByVal strBenefitID As String) As clsGXEmployeeBenefits

        Dim obj As clsGXEmployeeBenefits = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strEmployeeID = String.Empty Then
            Return Nothing
        End If
        If strBenefitID = String.Empty Then
            Return Nothing
        End If

        strWhere = "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND "
        strWhere += "[BenefitID] = " & utlData.DbString(strBenefitID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        Return obj

    End Function

#End Region

#Region "GetByRowID"

    ''' <summary>
    ''' Looks up by the generated RowID; the last matching row wins, and Nothing means no row
    ''' matched.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEmployeeBenefits

        Dim obj As clsGXEmployeeBenefits = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        Return obj

    End Function

#End Region

#Region "DeleteByKey"

    ''' <summary>
    ''' Filters on both ids, so only the single link between this employee and this benefit is
    ''' removed.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strEmployeeID As String, ByVal strBenefitID As String) As Integer

        Dim strSQL As String = "DELETE FROM [EmployeeBenefits] WHERE "
        strSQL += "[EmployeeID] = " & utlData.DbString(strEmployeeID) & " AND "
        strSQL += "[BenefitID] = " & utlData.DbString(strBenefitID)

        Return glbConnections.Connection.Execute(strSQL)

    End Function

    Public Shared Function Delete(ByRef obj As clsGXEmployeeBenefits) As Integer

        Return DeleteByKey(obj.EmployeeID, obj.BenefitID)

    End Function

#End Region
    
#Region "DeleteWhere"

    ''' <summary>
    ''' Reads the matching rows, then deletes each one by EmployeeID and BenefitID and sums the
    ''' counts. An empty strWhere removes every row.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim intCount As Integer
        Dim obj As clsGXEmployeeBenefits

        For Each obj In GetList(strWhere, "")
            intCount += prvGXEmployeeBenefits.Delete(obj)
        Next
        Return intCount

    End Function

#End Region

#Region "DeleteAll"

    Public Shared Function DeleteAll() As Integer

        Return DeleteWhere("")

    End Function

#End Region

#Region "FK Functions"

#Region "EmployeeID"

#Region "CountByEmployeeID"

    ''' <summary>
    ''' Counts the benefit rows for one employee, formatting the id with DbStringFK.
    ''' </summary>
    Public Shared Function CountByEmployeeID(ByVal strEmployeeID As String) As Integer

        Return glbConnections.Connection.Count("[EmployeeBenefits]", "[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))

    End Function

#End Region

#Region "GetArrayListByEmployeeID"

    Public Shared Function GetListByEmployeeID(ByVal strEmployeeID As String) As List(Of clsGXEmployeeBenefits)

        Return GetList("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")

    End Function

#End Region

#Region "GetDictionaryByEmployeeID"

    Public Shared Function GetDictionaryByEmployeeID(ByVal strEmployeeID As String) As Dictionary(Of String, clsGXEmployeeBenefits)

        Return GetDictionary("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")

    End Function

#End Region

#Region "DeleteByEmployeeID"

    ''' <summary>
    ''' Removes all benefits of one employee through DeleteWhere, one DELETE for each row found.
    ''' </summary>
    Public Shared Function DeleteByEmployeeID(ByVal strEmployeeID As String) As Integer

        Return DeleteWhere("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))

    End Function

#End Region

#End Region

#Region "BenefitID"

#Region "CountByBenefitID"

    Public Shared Function CountByBenefitID(ByVal strBenefitID As String) As Integer

        Return glbConnections.Connection.Count("[EmployeeBenefits]", "[BenefitID] = " & utlData.DbStringFK(strBenefitID))

    End Function

#End Region

#Region "GetArrayListByBenefitID"

    Public Shared Function GetListByBenefitID(ByVal strBenefitID As String) As List(Of clsGXEmployeeBenefits)

        Return GetList("[BenefitID] = " & utlData.DbStringFK(strBenefitID), "")

    End Function

#End Region

#Region "GetDictionaryByBenefitID"

    Public Shared Function GetDictionaryByBenefitID(ByVal strBenefitID As String) As Dictionary(Of String, clsGXEmployeeBenefits)

        Return GetDictionary("[BenefitID] = " & utlData.DbStringFK(strBenefitID), "")

    End Function

#End Region

#Region "DeleteByBenefitID"

    ''' <summary>
    ''' Removes this benefit from every employee who has it, row by row through DeleteWhere.
    ''' </summary>
    Public Shared Function DeleteByBenefitID(ByVal strBenefitID As String) As Integer

        Return DeleteWhere("[BenefitID] = " & utlData.DbStringFK(strBenefitID))

    End Function

#End Region

#End Region

#End Region

#End Region

End Class
End Namespace
