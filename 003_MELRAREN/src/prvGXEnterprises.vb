''' <summary>
''' Reads and writes rows of the Enterprises table by building SQL text and running it through
''' glbConnections.Connection; each row is identified by EnterpriseID and carries a Description,
''' Notes and an IsActive flag. Reads pass through GetSelectString, GetDataReader and MapToObject,
''' whose column indexes 0 to 4 must stay in step with the SELECT column order. Updates and deletes
''' are keyed on EnterpriseID alone, while RowID and Description serve only as lookup columns.
''' GetListAll, GetDictionaryAll and GetListActive all sort by Description.
''' </summary>
Friend Class prvGXEnterprises
    ''' <summary>
    ''' Both RowID and EnterpriseID get a new GUID when blank. The values are written into the ByRef
    ''' obj, so the caller can read the generated EnterpriseID after the insert.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXEnterprises) As Integer
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.EnterpriseID = String.Empty Then obj.EnterpriseID = glbConnections.Connection.GetGuid()
        Dim strSQL As String = "INSERT INTO [Enterprises] ("
        strSQL &= "[RowID],"
        strSQL &= "[EnterpriseID],"
        strSQL &= "[Description],"
        strSQL &= "[Notes],"
        strSQL &= "[IsActive]) VALUES ("
        strSQL &= utlData.DbString(obj.RowID) & ","
        strSQL &= utlData.DbString(obj.EnterpriseID) & ","
        strSQL &= utlData.DbString(obj.Description) & ","
        strSQL &= utlData.DbString(obj.Notes) & ","
        strSQL &= utlData.DbString(obj.IsActive) & ");"
        Return glbConnections.Connection.Execute(strSQL)
    End Function
    ''' <summary>
    ''' Rewrites Description, Notes and IsActive for the row whose EnterpriseID matches obj. RowID
    ''' and EnterpriseID themselves are never changed here.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXEnterprises) As Integer
        Dim strSQL As String = "UPDATE [Enterprises] SET "
        strSQL &= "[Description] = " & utlData.DbString(obj.Description) & ","
        strSQL &= "[Notes] = " & utlData.DbString(obj.Notes) & ","
        strSQL &= "[IsActive] = " & utlData.DbString(obj.IsActive)
        strSQL &= GetPkWhereClause(obj)
        Return glbConnections.Connection.Execute(strSQL)
    End Function
    ''' <summary>
    ''' Swaps the 7-character "SELECT " opening of the plain query for "SELECT TOP(n) ", so the
    ''' two-argument overload must keep starting with exactly that text.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function

    ''' <summary>
    ''' An empty strWhere or strOrderBy leaves that clause out. Both are appended as raw SQL.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String = "SELECT "
        strSQL &= "[RowID], [EnterpriseID], [Description], [Notes], [IsActive] "
        strSQL &= "FROM [Enterprises]"
        If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy
        Return strSQL
    End Function
    ''' <summary>
    ''' True for one or more matching rows, unlike ExistsByDescription and ExistsByRowID, which need
    ''' exactly one.
    ''' </summary>
    Public Shared Function Exists(ByVal strEnterpriseID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        Return Count(strWhere) > 0
    End Function

    ''' <summary>
    ''' A Description shared by two rows makes this return False, since the count must equal 1.
    ''' </summary>
    Public Shared Function ExistsByDescription(ByVal strDescription As String) As Boolean
        Return glbConnections.Connection.Count("[Enterprises]", "[Description] = " & utlData.DbStringFK(strDescription)) = 1
    End Function

    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        Return glbConnections.Connection.Count("[Enterprises]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[Enterprises]", strWhere)
    End Function
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEnterprises) As String
        Return " WHERE " _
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
    ''' Indexes 0 to 4 match RowID, EnterpriseID, Description, Notes and IsActive, in the order
    ''' listed in GetSelectString.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEnterprises
        Dim obj As New clsGXEnterprises
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.EnterpriseID, 1)
        rdr.MapValue(obj.Description, 2)
        rdr.MapValue(obj.Notes, 3)
        rdr.MapValue(obj.IsActive, 4)
        Return obj
    End Function
    ''' <summary>
    ''' Hashtable.Add throws if two rows give the same GetListKey, and the Finally closes the reader
    ''' either way.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim objList As New Hashtable
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                Dim obj As clsGXEnterprises = MapToObject(rdr)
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
            Dim obj As clsGXEnterprises = MapToObject(rdr)
            objList.Add(obj)
        End While
        rdr.Close()
        Return objList

    End Function
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEnterprises)
        Dim objList As New List(Of clsGXEnterprises)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objList.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return objList
    End Function
    ''' <summary>
    ''' strOrderBy is applied together with TOP(n), so it decides which n rows come back.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXEnterprises)
        Dim objList As New List(Of clsGXEnterprises)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            objList.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return objList
    End Function

    Public Shared Function GetListAll() As List(Of clsGXEnterprises)
        Return GetList("", "[Description]")
    End Function

    ''' <summary>
    ''' Dictionary.Add throws on a repeated GetListKey value, and the Finally still closes the
    ''' reader.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEnterprises)
        Dim objList As New Dictionary(Of String, clsGXEnterprises)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                Dim obj As clsGXEnterprises = MapToObject(rdr)
                objList.Add(obj.GetListKey, obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return objList

    End Function
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEnterprises)
        Return GetDictionary("", "[Description]")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function
    ''' <summary>
    ''' An empty EnterpriseID returns Nothing without a query. Otherwise the last row read wins if
    ''' more than one matches, and no match leaves Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strEnterpriseID As String) As clsGXEnterprises
        Dim strWhere As String
        Dim objRet As clsGXEnterprises = Nothing
        Dim strOrderBy As String = String.Empty
        If strEnterpriseID = String.Empty Then Return Nothing

        strWhere = "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objRet = MapToObject(rdr)
        End While
        rdr.Close()
        Return objRet

    End Function

    ''' <summary>
    ''' Matches Description as formatted by DbString. If several rows share it, the row read last is
    ''' returned, and no match gives Nothing.
    ''' </summary>
    Public Shared Function GetByDescription(ByVal strDescription As String) As clsGXEnterprises
        Dim objRet As clsGXEnterprises = Nothing
        Dim strOrderBy As String = String.Empty

        Dim rdr As clsDbReader = GetDataReader("[Description] = " & utlData.DbString(strDescription), strOrderBy)
        While rdr.Read
            objRet = MapToObject(rdr)
        End While
        rdr.Close()
        Return objRet

    End Function

    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEnterprises
        Dim objRet As clsGXEnterprises = Nothing
        Dim strOrderBy As String = String.Empty

        Dim rdr As clsDbReader = GetDataReader("[RowID] = " & utlData.DbString(strRowID), strOrderBy)
        While rdr.Read
            objRet = MapToObject(rdr)
        End While
        rdr.Close()
        Return objRet

    End Function

    ''' <summary>
    ''' Removes only the Enterprises row with this EnterpriseID; this method touches no other table.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strEnterpriseID As String) As Integer
        Dim strSQL As String = "DELETE FROM [Enterprises] WHERE "
        strSQL &= "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXEnterprises) As Integer
        Return DeleteByKey(obj.EnterpriseID)
    End Function
    ''' <summary>
    ''' Reads the matching enterprises first, then deletes each by EnterpriseID and sums the Execute
    ''' results. DeleteAll passes an empty filter, so it removes every row one statement at a time.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim intRet As Integer
        For Each obj As clsGXEnterprises In GetList(strWhere, "")
            intRet += Delete(obj)
        Next
        Return intRet
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function
    ''' <summary>
    ''' Filters on IsActive equal to DbString(True) and sorts by Description, the same order
    ''' GetListAll uses.
    ''' </summary>
    Public Shared Function GetListActive() As List(Of clsGXEnterprises)
        Return GetList("[IsActive] = " & utlData.DbString(True), "[Description]")
    End Function
End Class
