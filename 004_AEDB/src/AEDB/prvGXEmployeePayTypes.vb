' Stores and reads rows of the EmployeePayTypes table, which pair an employee with a pay type
' together with a quantity and a rate, through SQL strings run on glbConnections.Connection. All
' queries are built by GetSelectString, whose five-column order must match the indexes MapToObject
' reads. Rows are addressed by the EmployeeID and PayTypeID pair for Update, Exists, GetByKey and
' deletes. RowID is filled in on insert and is looked up only by GetByRowID. The per-employee and
' per-pay-type helpers wrap the general methods with a fixed WHERE clause.
Namespace AEDB
Friend Class prvGXEmployeePayTypes

#Region "Insert, Update, Delete Methods"

    ''' <summary>
    ''' Inserts a record into the EmployeePayTypes table in the database
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    Public Shared Function Insert(ByRef obj As clsGXEmployeePayTypes) As Int32

        ' Generate GUID if blank
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

        ' Build insert command
        Dim strSql As String = "INSERT INTO [EmployeePayTypes] ("
        ' The five names here must line up one-to-one with the five values below. The foreign keys
        ' go through DbStringFK, and RowID, Quantity and Rate go through DbString. Any RowID
        ' generated above is left on the caller's object.
        strSql &= "[RowID],"
        strSql &= "[EmployeeID],"
        strSql &= "[PayTypeID],"
        strSql &= "[Quantity],"
        strSql &= "[Rate]) VALUES ("
        strSql &= DbString(obj.RowID) & ","
        strSql &= DbStringFK(obj.EmployeeID) & ","
        strSql &= DbStringFK(obj.PayTypeID) & ","
        strSql &= DbString(obj.Quantity) & ","
        strSql &= DbString(obj.Rate) & ");"

        'Insert record
        Insert = glbConnections.Connection.Execute(strSql)
    End Function

    ''' <summary>
    ''' Updates a record in the EmployeePayTypes table in the database
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    Public Shared Function Update(ByRef obj As clsGXEmployeePayTypes) As Int32

        'Build update command
        Dim strSql As String = "UPDATE [EmployeePayTypes] SET "
        ' Quantity and Rate are the only columns Update changes. The comma after Quantity
        ' separates the two SET items.
        strSql &= "[Quantity] = " & DbString(obj.Quantity) & ","
        strSql &= "[Rate] = " & DbString(obj.Rate)
        ' Matches on EmployeeID and PayTypeID, so altering either on obj before calling makes
        ' Update affect another row, or none.
        strSql &= GetPkWhereClause(obj)

        'Exute update command
        Update = glbConnections.Connection.Execute(strSql)

    End Function

#End Region

#Region "Select Methods"

    ''' <summary>
    ''' Produces the plain query from the other overload and limits it to intRows rows.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSql As String = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops "SELECT " so that TOP can follow it. With intRows = 10, "SELECT
        ' [RowID], ..." becomes "SELECT TOP(10) [RowID], ...".
        strSql = "SELECT TOP(" & DbString(intRows) & ") " & strSql.Substring(7)
        Return strSql
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSql As String = "SELECT "
        ' The positions here, RowID 0 through Rate 4, are what MapToObject reads.
        strSql &= "[RowID], [EmployeeID], [PayTypeID], [Quantity], [Rate] "
        strSql &= "FROM [EmployeePayTypes]"
        ' Empty strWhere or strOrderBy strings omit their clause entirely.
        If Len(strWhere) > 0 Then strSql &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSql &= " ORDER BY " & strOrderBy
        Return strSql
    End Function

    Public Shared Function Exists(ByVal strEmployeeID As String, ByVal strPayTypeID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[EmployeeID] = " & DbString(strEmployeeID) & " AND "
        strWhere &= "[PayTypeID] = " & DbString(strPayTypeID)
        ' Counts rows with the given pair, and any count above zero means the row exists.
        Exists = Count(strWhere) > 0
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Count = glbConnections.Connection.Count("[EmployeePayTypes]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEmployeePayTypes) As String
        ' Begins with a space so it can follow the last SET item directly.
        Dim strSql As String = " WHERE "
        strSql &= "[EmployeeID] = " & DbString(obj.EmployeeID) & " AND "
        strSql &= "[PayTypeID] = " & DbString(obj.PayTypeID)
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
    ''' Copies columns 0 to 4 of the reader's current row into a new object. This depends on the
    ''' column order of GetSelectString.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEmployeePayTypes
        Dim obj As New clsGXEmployeePayTypes
        With rdr
            .MapValue(obj.RowID, 0)
            .MapValue(obj.EmployeeID, 1)
            .MapValue(obj.PayTypeID, 2)
            .MapValue(obj.Quantity, 3)
            .MapValue(obj.Rate, 4)
        End With
        Return obj
    End Function

    Public Shared Function QuickInsert(ByRef obj As clsGXEmployeePayTypes) As clsGXEmployeePayTypes
        ' An object that fails validation yields Nothing and no SQL is run. A positive Execute
        ' result returns the same object, with its RowID set.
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
                Dim obj As clsGXEmployeePayTypes = MapToObject(rdr)
                ' A second row with an existing GetListKey makes Hashtable.Add throw, and the
                ' Finally block still closes the reader.
                GetHashTable.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        GetArrayList = New ArrayList
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        ' Each mapped row is appended in reader order.
        Do While rdr.Read()
            Dim obj As clsGXEmployeePayTypes = MapToObject(rdr)
            GetArrayList.Add(obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEmployeePayTypes)
        GetList = New List(Of clsGXEmployeePayTypes)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read()
            Dim obj As clsGXEmployeePayTypes = MapToObject(rdr)
            GetList.Add(obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXEmployeePayTypes)
        GetTopList = New List(Of clsGXEmployeePayTypes)
        ' Only the first intRows rows returned by the TOP query are mapped.
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read()
            Dim obj As clsGXEmployeePayTypes = MapToObject(rdr)
            GetTopList.Add(obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetListAll() As List(Of clsGXEmployeePayTypes)
        Return GetList("", "")
    End Function

    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEmployeePayTypes)
        GetDictionary = New Dictionary(Of String, clsGXEmployeePayTypes)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read()
                Dim obj As clsGXEmployeePayTypes = MapToObject(rdr)
                ' Dictionary.Add throws if GetListKey repeats, and the reader is closed in the
                ' Finally block either way.
                GetDictionary.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEmployeePayTypes)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    Public Shared Function GetByKey(ByVal strEmployeeID As String, ByVal strPayTypeID As String) As clsGXEmployeePayTypes
        GetByKey = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        ' Either key part being empty returns Nothing before any query runs.
        If strEmployeeID = String.Empty Then Return Nothing
        If strPayTypeID = String.Empty Then Return Nothing
        strWhere = "[EmployeeID] = " & DbString(strEmployeeID) & " AND "
        strWhere &= "[PayTypeID] = " & DbString(strPayTypeID)

        rdr = GetDataReader(strWhere, "")

        ' Later rows replace earlier ones, so the result is the last row read, or Nothing if no
        ' row matched.
        Do While rdr.Read()
            GetByKey = MapToObject(rdr)
        Loop
        rdr.Close()

        Return GetByKey
    End Function

    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEmployeePayTypes
        GetByRowID = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        ' Runs the lookup for any strRowID, including an empty one.
        strWhere = "[RowID] = " & DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read()
            GetByRowID = MapToObject(rdr)
        Loop
        rdr.Close()

        Return GetByRowID
    End Function

    Private Shared Function DeleteByKey(ByVal strEmployeeID As String, ByVal strPayTypeID As String) As Int32
        Dim strSql As String = "DELETE FROM [EmployeePayTypes] WHERE "
        strSql &= "[EmployeeID] = " & DbString(strEmployeeID) & " AND "
        strSql &= "[PayTypeID] = " & DbString(strPayTypeID)
        ' Deletes by the EmployeeID and PayTypeID pair and returns Execute's result.
        DeleteByKey = glbConnections.Connection.Execute(strSql)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXEmployeePayTypes) As Int32
        Delete = DeleteByKey(obj.EmployeeID, obj.PayTypeID)
    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Int32
        Dim intDeleteCount As Int32
        ' Reads all matching rows, then deletes them one by one by key pair, and returns the sum
        ' of the per-row results.
        For Each obj As clsGXEmployeePayTypes In GetList(strWhere, "")
            intDeleteCount += Delete(obj)
        Next
        DeleteWhere = intDeleteCount
    End Function

    Public Shared Function DeleteAll() As Int32
        ' Passes an empty filter, so DeleteWhere lists and deletes every row.
        Return DeleteWhere("")
    End Function

#End Region

#Region " Methods for EmployeeID Employees "

    Public Shared Function CountByEmployeeID(ByVal strEmployeeID As String) As Int32
        ' Uses DbStringFK for the key, as Insert does for this column.
        Return glbConnections.Connection.Count("[EmployeePayTypes]", "[EmployeeID] = " & DbStringFK(strEmployeeID))
    End Function

    Public Shared Function GetListByEmployeeID(ByVal strEmployeeID As String) As List(Of clsGXEmployeePayTypes)
        Return GetList("[EmployeeID] = " & DbStringFK(strEmployeeID), "")
    End Function

    Public Shared Function GetDictionaryByEmployeeID(ByVal strEmployeeID As String) As Dictionary(Of String, clsGXEmployeePayTypes)
        Return GetDictionary("[EmployeeID] = " & DbStringFK(strEmployeeID), "")
    End Function

    Public Shared Function DeleteByEmployeeID(ByVal strEmployeeID As String) As Int32
        ' Routed through DeleteWhere, so each of the employee's pay-type rows is deleted
        ' individually.
        Return DeleteWhere("[EmployeeID] = " & DbStringFK(strEmployeeID))
    End Function

#End Region

#Region " Methods for PayTypeID PayTypes "

    Public Shared Function CountByPayTypeID(ByVal strPayTypeID As String) As Int32
        ' Counts the rows that reference this pay type, using the same DbStringFK filter as the
        ' methods below.
        Return glbConnections.Connection.Count("[EmployeePayTypes]", "[PayTypeID] = " & DbStringFK(strPayTypeID))
    End Function

    Public Shared Function GetListByPayTypeID(ByVal strPayTypeID As String) As List(Of clsGXEmployeePayTypes)
        Return GetList("[PayTypeID] = " & DbStringFK(strPayTypeID), "")
    End Function

    Public Shared Function GetDictionaryByPayTypeID(ByVal strPayTypeID As String) As Dictionary(Of String, clsGXEmployeePayTypes)
        Return GetDictionary("[PayTypeID] = " & DbStringFK(strPayTypeID), "")
    End Function

    Public Shared Function DeleteByPayTypeID(ByVal strPayTypeID As String) As Int32
        ' Deletes every assignment of this pay type, one row at a time through DeleteWhere.
        Return DeleteWhere("[PayTypeID] = " & DbStringFK(strPayTypeID))
    End Function

#End Region

End Class
End Namespace
