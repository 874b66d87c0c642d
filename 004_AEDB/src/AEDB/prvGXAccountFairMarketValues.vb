Imports System.Data.SqlServerCe

Namespace AEDB
Friend Class prvGXAccountFairMarketValues

#Region "Basic CRUD Functions"

    Public Shared Function Insert(ByRef obj As clsGXAccountFairMarketValues) As Integer

        ' A new RowID is made only when the object has none. Because the object is passed in, the
        ' caller sees the generated value afterwards.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

        Dim strSQL As String

        strSQL = "INSERT INTO [AccountFairMarketValues] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[Year],"
        strSQL = strSQL & "[Month],"
        strSQL = strSQL & "[AccountID],"
        strSQL = strSQL & "[Quantity],"
        strSQL = strSQL & "[UnitValue]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.Year) & ","
        strSQL = strSQL & utlData.DbString(obj.Month) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.AccountID) & ","
        strSQL = strSQL & utlData.DbString(obj.Quantity) & ","
        strSQL = strSQL & utlData.DbString(obj.UnitValue) & ");"

        ' QuickInsert reads this result as a count of affected rows, so any value above zero
        ' counts as success.
        insert = glbConnections.Connection.Execute(strSql)

    End Function

    ''' <summary>
    ''' Only Quantity and UnitValue are written. Year, Month and AccountID appear only in the WHERE
    ''' clause, so they find the row but can never be changed here, and RowID is left as it is.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXAccountFairMarketValues) As Integer

        Dim strSql As String

        strSql = "UPDATE [AccountFairMarketValues] SET "
        strSql = strSql & "[Quantity] = " & utlData.DbString(obj.Quantity) & ","
        strSql = strSql & "[UnitValue] = " & utlData.DbString(obj.UnitValue)
        ' The clause starts with its own space, so it can follow the UnitValue literal directly.
        strSql = strSql & GetPkWhereClause(obj)

        Update = glbConnections.Connection.Execute(strSql)

    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        GetSelectString = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) removes the leading "SELECT " (seven characters) of the unlimited query so
        ' that TOP can take its place; for example, intRows = 5 gives "SELECT TOP(5) [RowID],
        ' ...". This works only while the two-argument overload starts with exactly that text.
        GetSelectString = "SELECT TOP(" & utlData.DbString(intRows) & ") " & GetSelectString.Substring(7)

    End Function

    ''' <summary>
    ''' strWhere and strOrderBy are SQL fragments inserted as they are, and an empty string leaves
    ''' out its clause. The column order set here gives the indexes 0 to 5 that MapToObject reads.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        GetSelectString = "SELECT "
        GetSelectString = GetSelectString & "[RowID], [Year], [Month], [AccountID], [Quantity], [UnitValue] "
        GetSelectString = GetSelectString & "FROM [AccountFairMarketValues]"

        If Len(strWhere) > 0 Then GetSelectString = GetSelectString & " WHERE " & strWhere

        If Len(strOrderBy) > 0 Then GetSelectString = GetSelectString & " ORDER BY " & strOrderBy

    End Function


    ''' <summary>
    ''' Builds the same three-part key filter as GetByKey and reports whether Count finds at least
    ''' one row.
    ''' </summary>
    Public Shared Function Exists(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strAccountID As String) As Boolean

        Dim strWhere As String = String.Empty

        strWhere = "[Year] = " & utlData.DbString(intYear) & " AND "
        strWhere = strWhere & "[Month] = " & utlData.DbString(intMonth) & " AND "
        strWhere = strWhere & "[AccountID] = " & utlData.DbString(strAccountID)

        Return Count(strWhere) > 0

    End Function

    ''' <summary>
    ''' strWhere is handed to the connection's Count together with the table name; CountAll passes
    ''' an empty string.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer

        Count = glbConnections.Connection.Count("[AccountFairMarketValues]", strWhere)

    End Function


    ''' <summary>
    ''' Used only by Update. Its key filter has the same shape as those in Exists, GetByKey and
    ''' DeleteByKey.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXAccountFairMarketValues) As String

        GetPkWhereClause = " WHERE "
        GetPkWhereClause = GetPkWhereClause & "[Year] = " & utlData.DbString(obj.Year) & " AND "
        GetPkWhereClause = GetPkWhereClause & "[Month] = " & utlData.DbString(obj.Month) & " AND "
        GetPkWhereClause = GetPkWhereClause & "[AccountID] = " & utlData.DbString(obj.AccountID)

    End Function


    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Dim rdrReader As clsDbReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
        GetDataReader = rdrReader
    End Function


    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Dim rdrReader As clsDbReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
        GetDataReader = rdrReader
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function

    ''' <summary>
    ''' Each MapValue call fills one property from the column at the given position, so a reordered
    ''' SELECT would put values in the wrong properties.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAccountFairMarketValues

        MapToObject = New clsGXAccountFairMarketValues

        With rdr
            .MapValue(MapToObject.RowID, 0)
            .MapValue(MapToObject.Year, 1)
            .MapValue(MapToObject.Month, 2)
            .MapValue(MapToObject.AccountID, 3)
            .MapValue(MapToObject.Quantity, 4)
            .MapValue(MapToObject.UnitValue, 5)
        End With

    End Function

    ''' <summary>
    ''' The same object comes back on success, with its RowID filled in if Insert made one. Nothing
    ''' comes back if validation fails or Insert reports no affected rows.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXAccountFairMarketValues) As clsGXAccountFairMarketValues

        If Not obj.IsValidForInsertUpdateGen() Then
            Return Nothing
        End If

        If Insert(obj) > 0 Then
            Return obj
        Else
            Return Nothing
        End If

    End Function

#End Region

#Region "Read Functions"

    ''' <summary>
    ''' Hashtable.Add throws on a repeated key, so GetListKey must differ for every row the filter
    ''' returns; GetDictionary has the same rule.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        GetHashTable = New Hashtable
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Dim obj As clsGXAccountFairMarketValues
        While rdr.Read
            obj = MapToObject(rdr)
            GetHashTable.Add(obj.GetListKey, obj)
        End While
        rdr.Close()

    End Function


    ''' <summary>
    ''' Keeps the row order given by strOrderBy, unlike the keyed collections.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        GetArrayList = New ArrayList
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Dim obj As clsGXAccountFairMarketValues
        While rdr.Read
            obj = MapToObject(rdr)
            GetArrayList.Add(obj)
        End While
        rdr.Close()

    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As Generic.List(Of clsGXAccountFairMarketValues)

        GetList = New Generic.List(Of clsGXAccountFairMarketValues)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            GetList.Add(MapToObject(rdr))
        End While
        rdr.Close()

    End Function

    ''' <summary>
    ''' Limits the query to intRows rows through the TOP overload of GetSelectString.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As Generic.List(Of clsGXAccountFairMarketValues)

        GetTopList = New Generic.List(Of clsGXAccountFairMarketValues)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            GetTopList.Add(MapToObject(rdr))
        End While
        rdr.Close()

    End Function

    ''' <summary>
    ''' Empty filter and order give every row in whatever order the database returns.
    ''' </summary>
    Public Shared Function GetListAll() As Generic.List(Of clsGXAccountFairMarketValues)

        Return GetList("", "")

    End Function

    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Generic.Dictionary(Of String, clsGXAccountFairMarketValues)

        GetDictionary = New Generic.Dictionary(Of String, clsGXAccountFairMarketValues)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Dim obj As clsGXAccountFairMarketValues
        While rdr.Read
            obj = MapToObject(rdr)
            GetDictionary.Add(obj.GetListKey, obj)
        End While
        rdr.Close()

    End Function

    Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXAccountFairMarketValues)

        Return GetDictionary("", "")

    End Function

    Public Shared Function CountAll() As Integer

        Return Count("")

    End Function

    Public Shared Function GetByKey(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strAccountID As String) As clsGXAccountFairMarketValues

        Dim obj As clsGXAccountFairMarketValues = Nothing

        ' An empty AccountID returns Nothing at once, without querying.
        If strAccountID = String.Empty Then
            Return Nothing
        End If

        Dim strWhere As String = String.Empty
        strWhere = "[Year] = " & utlData.DbString(intYear) & " AND "
        strWhere = strWhere & "[Month] = " & utlData.DbString(intMonth) & " AND "
        strWhere = strWhere & "[AccountID] = " & utlData.DbString(strAccountID)
        ' No order is passed, because the key filter matches at most one row whenever the three
        ' columns are unique.
        Dim rdr As clsDbReader = GetDataReader(strWhere, "")

        ' The loop keeps whichever row it maps last; when no row matches, obj stays Nothing and
        ' Nothing is returned.
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()

        Return obj

    End Function


    ''' <summary>
    ''' Unlike GetByKey, this does not check for an empty argument, so an empty RowID is still sent
    ''' as a query.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXAccountFairMarketValues

        Dim obj As clsGXAccountFairMarketValues = Nothing

        Dim strWhere As String = String.Empty
        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        Dim rdr As clsDbReader = GetDataReader(strWhere, "")

        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()

        Return obj

    End Function

#End Region

#Region "Delete Functions"

    ''' <summary>
    ''' Private, so outside code deletes through Delete, DeleteWhere or DeleteByAccountID.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strAccountID As String) As Integer

        Dim strSQL As String

        strSQL = "DELETE FROM [AccountFairMarketValues] WHERE "
        strSQL = strSQL & "[Year] = " & utlData.DbString(intYear) & " AND "
        strSQL = strSQL & "[Month] = " & utlData.DbString(intMonth) & " AND "
        strSQL = strSQL & "[AccountID] = " & utlData.DbString(strAccountID)

        DeleteByKey = glbConnections.Connection.Execute(strSQL)

    End Function


    Public Shared Function Delete(ByRef obj As clsGXAccountFairMarketValues) As Integer

        Return DeleteByKey(obj.Year, obj.Month, obj.AccountID)

    End Function


    ''' <summary>
    ''' Reads every matching row, then deletes each one by its key and adds up the results; three
    ''' matches that each remove one row give 3. An empty strWhere selects the whole table, which is
    ''' how DeleteAll works.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        For Each obj As clsGXAccountFairMarketValues In GetList(strWhere, "")
            DeleteWhere += Delete(obj)
        Next

    End Function

    Public Shared Function DeleteAll() As Integer

        Return DeleteWhere("")

    End Function


#End Region

#Region "Functions By AccountID"

    ''' <summary>
    ''' Filters on AccountID through DbStringFK, as do the other by-account methods below.
    ''' </summary>
    Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer

        CountByAccountID = glbConnections.Connection.Count("[AccountFairMarketValues]", "[AccountID] = " & utlData.DbStringFK(strAccountID))

    End Function


    Public Shared Function GetListByAccountID(ByVal strAccountID As String) As Generic.List(Of clsGXAccountFairMarketValues)

        Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")

    End Function


    Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Generic.Dictionary(Of String, clsGXAccountFairMarketValues)

        Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")

    End Function


    ''' <summary>
    ''' Runs through DeleteWhere, so each row for the account is loaded first and then deleted by
    ''' its key.
    ''' </summary>
    Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer

        Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))

    End Function


#End Region

#Region "Custom Functions"

    ''' <summary>
    ''' Groups rows by account, and within each account puts the latest year first and the later
    ''' month first inside a year, so each account's most recent value leads its group.
    ''' </summary>
    Public Shared Function GetListAllSortMostRecent() As Generic.List(Of clsGXAccountFairMarketValues)

        Return GetList("", "[AccountID], [Year] DESC, [Month] DESC")

    End Function

    ''' <summary>
    ''' Returns every account's rows for one year, with no sort order.
    ''' </summary>
    Public Shared Function GetListByYear(ByVal intYear As Integer) As Generic.List(Of clsGXAccountFairMarketValues)

        Return GetList("[Year] = " & utlData.DbString(intYear), String.Empty)

    End Function

#End Region

End Class
End Namespace
