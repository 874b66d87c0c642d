' Stores and reads rows of the EmployeeDeductions table, which link an employee to a deduction
' with an amount, by building SQL text and passing it to glbConnections.Connection. Every read
' goes through GetSelectString. MapToObject relies on that method's fixed column order when it
' copies reader columns 0 to 3 into a clsGXEmployeeDeductions. Update, Exists, GetByKey and the
' deletes find a row by its EmployeeID and DeductionID pair. RowID is filled in on insert and is
' used only by GetByRowID. Bulk deletes first load the matching rows and then delete each one by
' that pair.
Namespace AEDB
Friend Class prvGXEmployeeDeductions

#Region "Insert, Update, Delete Methods"

    ''' <summary>
    ''' Inserts a record into the EmployeeDeductions table in the database
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    Public Shared Function Insert(ByRef obj As clsGXEmployeeDeductions) As Int32

        ' Generate GUID if blank
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

        ' Build insert command
        Dim strSql As String = "INSERT INTO [EmployeeDeductions] ("
        ' Keep this column list and the VALUES list below in the same order. The two foreign keys
        ' are formatted with DbStringFK, while RowID and Amount use DbString. The RowID set above
        ' is written onto the caller's object, so after Insert the caller holds the RowID that was
        ' stored.
        strSql &= "[RowID],"
        strSql &= "[EmployeeID],"
        strSql &= "[DeductionID],"
        strSql &= "[Amount]) VALUES ("
        strSql &= DbString(obj.RowID) & ","
        strSql &= DbStringFK(obj.EmployeeID) & ","
        strSql &= DbStringFK(obj.DeductionID) & ","
        strSql &= DbString(obj.Amount) & ");"

        'Insert record
        Insert = glbConnections.Connection.Execute(strSql)
    End Function

    ''' <summary>
    ''' Updates a record in the EmployeeDeductions table in the database
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    Public Shared Function Update(ByRef obj As clsGXEmployeeDeductions) As Int32

        'Build update command
        Dim strSql As String = "UPDATE [EmployeeDeductions] SET "
        ' Only Amount is written. The row is found by the EmployeeID and DeductionID pair, so
        ' changing either of them on obj before calling makes Update target a different row, or
        ' none.
        strSql &= "[Amount] = " & DbString(obj.Amount)
        ' GetPkWhereClause begins with a space, which separates WHERE from the Amount value.
        strSql &= GetPkWhereClause(obj)

        'Exute update command
        Update = glbConnections.Connection.Execute(strSql)

    End Function

#End Region

#Region "Select Methods"

    ''' <summary>
    ''' Returns the same query as the two-argument overload, limited to intRows rows.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSql As String = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) removes the leading "SELECT " (seven characters), so the other overload
        ' must keep that exact prefix. For example, "SELECT [RowID], ..." with intRows = 5 becomes
        ' "SELECT TOP(5) [RowID], ...".
        strSql = "SELECT TOP(" & DbString(intRows) & ") " & strSql.Substring(7)
        Return strSql
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSql As String = "SELECT "
        ' MapToObject reads these columns by position 0 to 3, so reordering or inserting columns
        ' here also requires changes there.
        strSql &= "[RowID], [EmployeeID], [DeductionID], [Amount] "
        strSql &= "FROM [EmployeeDeductions]"
        ' An empty or Nothing strWhere or strOrderBy has length 0, so that clause is left out.
        ' This is how GetListAll and DeleteAll reach every row.
        If Len(strWhere) > 0 Then strSql &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSql &= " ORDER BY " & strOrderBy
        Return strSql
    End Function

    ''' <summary>
    ''' True when at least one row has this EmployeeID and DeductionID pair.
    ''' </summary>
    Public Shared Function Exists(ByVal strEmployeeID As String, ByVal strDeductionID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[EmployeeID] = " & DbString(strEmployeeID) & " AND "
        strWhere &= "[DeductionID] = " & DbString(strDeductionID)
        Exists = Count(strWhere) > 0
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Count = glbConnections.Connection.Count("[EmployeeDeductions]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEmployeeDeductions) As String
        ' The leading space lets callers append this directly after their SET list.
        Dim strSql As String = " WHERE "
        strSql &= "[EmployeeID] = " & DbString(obj.EmployeeID) & " AND "
        strSql &= "[DeductionID] = " & DbString(obj.DeductionID)
        GetPkWhereClause = strSql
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
    ''' Builds a new object from the reader's current row by column index, matching the SELECT list
    ''' in GetSelectString.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEmployeeDeductions
        Dim obj As New clsGXEmployeeDeductions
        With rdr
            .MapValue(obj.RowID, 0)
            .MapValue(obj.EmployeeID, 1)
            .MapValue(obj.DeductionID, 2)
            .MapValue(obj.Amount, 3)
        End With
        Return obj
    End Function

    ''' <summary>
    ''' Returns Nothing, without touching the database, when the object fails
    ''' IsValidForInsertUpdateGen. Otherwise it returns the same object, now carrying its RowID, if
    ''' Execute reported more than zero.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXEmployeeDeductions) As clsGXEmployeeDeductions
        If Not obj.IsValidForInsertUpdateGen() Then Return Nothing
        If Insert(obj) > 0 Then
            Return obj
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        GetHashTable = New Hashtable
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read()
                Dim obj As clsGXEmployeeDeductions = MapToObject(rdr)
                ' Hashtable.Add throws on a key that is already present, so two rows with the same
                ' GetListKey end the load. The Finally block still closes the reader.
                GetHashTable.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        GetArrayList = New ArrayList
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        ' Rows are added in the order the reader returns them, which is defined only when
        ' strOrderBy is given.
        Do While rdr.Read()
            Dim obj As clsGXEmployeeDeductions = MapToObject(rdr)
            GetArrayList.Add(obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEmployeeDeductions)
        GetList = New List(Of clsGXEmployeeDeductions)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read()
            Dim obj As clsGXEmployeeDeductions = MapToObject(rdr)
            GetList.Add(obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXEmployeeDeductions)
        GetTopList = New List(Of clsGXEmployeeDeductions)
        ' Uses the TOP overload of GetDataReader, so at most intRows rows are mapped.
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read()
            Dim obj As clsGXEmployeeDeductions = MapToObject(rdr)
            GetTopList.Add(obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetListAll() As List(Of clsGXEmployeeDeductions)
        Return GetList("", "")
    End Function

    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEmployeeDeductions)
        GetDictionary = New Dictionary(Of String, clsGXEmployeeDeductions)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read()
                Dim obj As clsGXEmployeeDeductions = MapToObject(rdr)
                ' Dictionary.Add throws on a duplicate GetListKey. The Finally block closes the
                ' reader in that case too.
                GetDictionary.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEmployeeDeductions)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    Public Shared Function GetByKey(ByVal strEmployeeID As String, ByVal strDeductionID As String) As clsGXEmployeeDeductions
        GetByKey = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        ' An empty key part returns Nothing without running a query.
        If strEmployeeID = String.Empty Then Return Nothing
        If strDeductionID = String.Empty Then Return Nothing
        strWhere = "[EmployeeID] = " & DbString(strEmployeeID) & " AND "
        strWhere &= "[DeductionID] = " & DbString(strDeductionID)

        rdr = GetDataReader(strWhere, "")

        ' Each row read overwrites the result, so the last matching row is returned, or Nothing
        ' when none match.
        Do While rdr.Read()
            GetByKey = MapToObject(rdr)
        Loop
        rdr.Close()

        Return GetByKey
    End Function

    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEmployeeDeductions
        GetByRowID = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        ' No empty check is made here, unlike GetByKey, so the query runs for any strRowID.
        strWhere = "[RowID] = " & DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read()
            GetByRowID = MapToObject(rdr)
        Loop
        rdr.Close()

        Return GetByRowID
    End Function

    Private Shared Function DeleteByKey(ByVal strEmployeeID As String, ByVal strDeductionID As String) As Int32
        Dim strSql As String = "DELETE FROM [EmployeeDeductions] WHERE "
        strSql &= "[EmployeeID] = " & DbString(strEmployeeID) & " AND "
        strSql &= "[DeductionID] = " & DbString(strDeductionID)
        ' Returns Execute's result for a delete matched on the EmployeeID and DeductionID pair.
        DeleteByKey = glbConnections.Connection.Execute(strSql)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXEmployeeDeductions) As Int32
        Delete = DeleteByKey(obj.EmployeeID, obj.DeductionID)
    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Int32
        Dim intDeleteCount As Int32
        ' Loads every matching row first, then deletes each one by its key pair and adds up the
        ' counts. An empty strWhere selects all rows.
        For Each obj As clsGXEmployeeDeductions In GetList(strWhere, "")
            intDeleteCount += Delete(obj)
        Next
        DeleteWhere = intDeleteCount
    End Function

    Public Shared Function DeleteAll() As Int32
        Return DeleteWhere("")
    End Function

#End Region

#Region " Methods for EmployeeID Employees "

    Public Shared Function CountByEmployeeID(ByVal strEmployeeID As String) As Int32
        ' The key here is formatted with DbStringFK, as in Insert, whereas Exists and GetByKey use
        ' DbString.
        Return glbConnections.Connection.Count("[EmployeeDeductions]", "[EmployeeID] = " & DbStringFK(strEmployeeID))
    End Function

    Public Shared Function GetListByEmployeeID(ByVal strEmployeeID As String) As List(Of clsGXEmployeeDeductions)
        Return GetList("[EmployeeID] = " & DbStringFK(strEmployeeID), "")
    End Function

    Public Shared Function GetDictionaryByEmployeeID(ByVal strEmployeeID As String) As Dictionary(Of String, clsGXEmployeeDeductions)
        Return GetDictionary("[EmployeeID] = " & DbStringFK(strEmployeeID), "")
    End Function

    Public Shared Function DeleteByEmployeeID(ByVal strEmployeeID As String) As Int32
        ' Goes through DeleteWhere, so each deduction of this employee is deleted one at a time
        ' and the counts are summed.
        Return DeleteWhere("[EmployeeID] = " & DbStringFK(strEmployeeID))
    End Function

#End Region

#Region " Methods for DeductionID Deductions "

    Public Shared Function CountByDeductionID(ByVal strDeductionID As String) As Int32
        ' Counts the employee rows that use this deduction. The filter is built the same way as in
        ' the other DeductionID methods.
        Return glbConnections.Connection.Count("[EmployeeDeductions]", "[DeductionID] = " & DbStringFK(strDeductionID))
    End Function

    Public Shared Function GetListByDeductionID(ByVal strDeductionID As String) As List(Of clsGXEmployeeDeductions)
        Return GetList("[DeductionID] = " & DbStringFK(strDeductionID), "")
    End Function

    Public Shared Function GetDictionaryByDeductionID(ByVal strDeductionID As String) As Dictionary(Of String, clsGXEmployeeDeductions)
        Return GetDictionary("[DeductionID] = " & DbStringFK(strDeductionID), "")
    End Function

    Public Shared Function DeleteByDeductionID(ByVal strDeductionID As String) As Int32
        Return DeleteWhere("[DeductionID] = " & DbStringFK(strDeductionID))
    End Function

#End Region

    Public Shared Function EmployeeHasDeductionType(ByVal strEmployeeID As String, ByVal strDeductionType As String) As Boolean
        ' Joins each assignment to its Deductions row so the filter can test the deduction's
        ' DeductionType.
        Dim strSql As String = "SELECT Count(*)"
        strSql &= " FROM [EmployeeDeductions]"
        strSql &= " INNER JOIN [Deductions] ON [EmployeeDeductions].[DeductionID] = [Deductions].[DeductionID]"
        strSql &= " WHERE [EmployeeDeductions].[EmployeeID] = " & DbStringFK(strEmployeeID)
        strSql &= " AND [Deductions].[DeductionType] = " & DbString(strDeductionType)
        ' True when GetItemInteger returns a count above zero, meaning the employee has at least
        ' one deduction of that type.
        EmployeeHasDeductionType = glbConnections.Connection.GetItemInteger(strSql) > 0
    End Function

End Class
End Namespace
