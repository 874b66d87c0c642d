''' <summary>
''' Stores links between a report filter number and an enterprise ID in the ReportFilterEnterprises
''' table, as clsGXReportFilterEnterprises objects. SQL text is run through
''' glbConnections.Connection. Exists, GetByKey and the delete path identify a row by the pair
''' ReportFilter plus EnterpriseID, while the RowID lookups use RowID alone. Reads share one SELECT
''' from GetSelectString, whose three columns line up with MapToObject's ordinals 0 to 2. The class
''' changes rows only through Insert and the delete methods. The custom region lists or deletes
''' every link for a filter passed as a mgrGXStatic.genmEnterpriseListType value.
''' </summary>
Friend Class prvGXReportFilterEnterprises

    Public Shared Function Insert(ByRef obj As clsGXReportFilterEnterprises) As Integer

        ' Only RowID is generated when blank. ReportFilter and EnterpriseID are written as the
        ' object holds them, with EnterpriseID formatted through DbStringFK.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If

        Dim strSql As String

        ' The column list and VALUES are positional and must stay in step with each other, with
        ' GetSelectString and with MapToObject.
        strSql = "INSERT INTO [ReportFilterEnterprises] ("
        strSql += "[RowID],"
        strSql += "[ReportFilter],"
        strSql += "[EnterpriseID]"
        strSql += ") VALUES ("
        strSql += utlData.DbString(obj.RowID) & ","
        strSql += utlData.DbString(obj.ReportFilter) & ","
        strSql += utlData.DbStringFK(obj.EnterpriseID)
        strSql += ");"

        Return glbConnections.Connection.Execute(strSql)

    End Function

#Region " Selection Functions "   'Generated

    ' Return a select string including a selection list from the ReportFilterEnterprises table
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strSql As String

        strSql = GetSelectString(strWhere, strOrderBy)
        ' Same prefix swap as the other row-limited builder: the seven characters of "SELECT " are
        ' cut off and replaced by SELECT TOP( intRows ).
        strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

        Return strSql
    End Function

    ' Return a select string including a selection list from the ReportFilterEnterprises table
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSql As String

        strSql = "SELECT "
        ' This order fixes MapToObject's ordinals: RowID at 0, ReportFilter at 1 and EnterpriseID
        ' at 2.
        strSql += "[RowID], [ReportFilter], [EnterpriseID] "
        strSql += "FROM [ReportFilterEnterprises]"

        ' An empty or Nothing filter has Len 0, so no WHERE is added and every row is selected.
        If Len(strWhere) > 0 Then
            strSql += " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSql += " ORDER BY " & strOrderBy
        End If

        Return strSql
    End Function

    ' Exists Function
    Public Shared Function Exists(ByVal intReportFilter As Integer, ByVal strEnterpriseID As String) As Boolean

        Dim strCriteria As String

        strCriteria = String.Empty

        ' Both parts of the key must match. The AND belongs to this first condition, so the
        ' EnterpriseID condition must follow it directly.
        strCriteria &= "[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND "
        strCriteria &= "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)

        Return (Count(strCriteria) > 0)

    End Function

    ' ExistsByRowID Function
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

        Dim strCriteria As String

        ' True only when exactly one row has this RowID; duplicates give False, unlike Exists,
        ' which accepts any count above zero.
        strCriteria = "[RowID] = " & utlData.DbStringFK(strRowID)

        Return (glbConnections.Connection.Count("[ReportFilterEnterprises]", strCriteria) = 1)

    End Function

    ' Count Function
    Public Shared Function Count(ByVal strWhere As String) As Integer

        ' The filter text goes to the connection's Count exactly as passed.
        Return glbConnections.Connection.Count("[ReportFilterEnterprises]", strWhere)

    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXReportFilterEnterprises) As String

        Dim strWhere As String

        strWhere = " WHERE "
        ' Builds the same two-part key condition as Exists, with a leading space so it can be
        ' appended to other SQL text.
        strWhere &= "[ReportFilter] = " & utlData.DbString(obj.ReportFilter) & " AND "
        strWhere &= "[EnterpriseID] = " & utlData.DbString(obj.EnterpriseID)

        Return strWhere
    End Function

#End Region

#Region " DataReader Methods "   'Generated

    ' Return the datareader for the selection list from the ReportFilterEnterprises table
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ' Return the datareader for the selection list from the ReportFilterEnterprises table
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

        ' Row-limited overload used by GetTopList.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function

#End Region

#Region " DataSet Methods "   'Generated

    ' Return the dataset for the selection list from the ReportFilterEnterprises table
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function

#End Region

#Region " MapToObject "   'Generated

    ' Map the current row in the DataReader to an instance of clsGXReportFilterEnterprises
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXReportFilterEnterprises

        Dim obj As New clsGXReportFilterEnterprises

        ' Ordinals must match the column order in GetSelectString.
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.ReportFilter, 1)
        rdr.MapValue(obj.EnterpriseID, 2)

        Return obj

    End Function

#End Region

#Region " GetHashTable, GetArrayList, GetList, GetTopList GetListAll, GetDictionary, GetDictionaryAll, CountAll, FillByXXX "   'Generated

    ' Return the selection list from the ReportFilterEnterprises table as a HashTable
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim rdr As clsDbReader
        Dim clsGXReportFilterEnterprises As clsGXReportFilterEnterprises
        Dim ht As New Hashtable

        ' Each row is keyed by GetListKey, and Hashtable.Add throws if two rows give the same key.
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXReportFilterEnterprises = MapToObject(rdr)
            ht.Add(clsGXReportFilterEnterprises.GetListKey, clsGXReportFilterEnterprises)
        End While

        rdr.Close()

        Return ht
    End Function

    ' Return the selection list from the ReportFilterEnterprises table as an ArrayList
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim rdr As clsDbReader
        Dim clsGXReportFilterEnterprises As clsGXReportFilterEnterprises
        Dim al As New ArrayList

        ' Rows are added in reader order, which follows strOrderBy when one is supplied.
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXReportFilterEnterprises = MapToObject(rdr)
            al.Add(clsGXReportFilterEnterprises)
        End While

        rdr.Close()

        Return al
    End Function

    ' Return the selection list from the ReportFilterEnterprises table as a List of clsGXReportFilterEnterprises
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXReportFilterEnterprises)

        Dim rdr As clsDbReader
        Dim clsGXReportFilterEnterprises As clsGXReportFilterEnterprises
        Dim serList As New List(Of clsGXReportFilterEnterprises)

        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXReportFilterEnterprises = MapToObject(rdr)
            serList.Add(clsGXReportFilterEnterprises)
        End While

        rdr.Close()

        Return serList
    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXReportFilterEnterprises)

        Dim rdr As clsDbReader
        Dim clsGXReportFilterEnterprises As clsGXReportFilterEnterprises
        Dim serList As New List(Of clsGXReportFilterEnterprises)

        ' Capped at intRows rows through the TOP form of the query.
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            clsGXReportFilterEnterprises = MapToObject(rdr)
            serList.Add(clsGXReportFilterEnterprises)
        End While

        rdr.Close()

        Return serList
    End Function

    Public Shared Function GetListAll() As List(Of clsGXReportFilterEnterprises)
        ' No filter and no ordering are applied.
        Return GetList("", "")
    End Function

    ' Return the selection list from the ReportFilterEnterprises table as a Dictionary
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXReportFilterEnterprises)

        Dim rdr As clsDbReader
        Dim clsGXReportFilterEnterprises As clsGXReportFilterEnterprises
        Dim dic As New Dictionary(Of String, clsGXReportFilterEnterprises)

        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXReportFilterEnterprises = MapToObject(rdr)
            ' Dictionary.Add throws on a repeated GetListKey value.
            dic.Add(clsGXReportFilterEnterprises.GetListKey, clsGXReportFilterEnterprises)
        End While

        rdr.Close()

        Return dic
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXReportFilterEnterprises)
        Return GetDictionary("", "")
    End Function

    ' Count all rows in ReportFilterEnterprises
    Public Shared Function CountAll() As Integer
        ' An empty filter counts the whole table.
        Return Count("")
    End Function

#End Region

#Region " GetByKey "   'Generated

    ' Return the row from the ReportFilterEnterprises matching the passed key
    Public Shared Function GetByKey(ByVal intReportFilter As Integer, ByVal strEnterpriseID As String) As clsGXReportFilterEnterprises

        Dim strWhere As String
        Dim clsGXReportFilterEnterprises As clsGXReportFilterEnterprises = Nothing
        Dim rdr As clsDbReader
        Dim strOrderBy As String

        'Lets create the where clause
        strWhere = String.Empty

        'Lets add conditions to WHERE clause
        strWhere &= "[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND "
        ' The clause is assembled before the guard below, which tests only strEnterpriseID, so a
        ' ReportFilter of 0 is still queried.
        strWhere &= "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)

        ' An empty EnterpriseID returns Nothing without touching the database.
        If strEnterpriseID = String.Empty Then
            'Return nothing
            Return Nothing
        End If

        strOrderBy = ""

        rdr = GetDataReader(strWhere, strOrderBy)

        ' The last matching row read wins; with no match, the Nothing from the declaration is
        ' returned.
        While rdr.Read
            clsGXReportFilterEnterprises = MapToObject(rdr)
        End While

        rdr.Close()

        Return clsGXReportFilterEnterprises

    End Function

    ' Return the row from the ReportFilterEnterprises matching the passed row id
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXReportFilterEnterprises

        Dim strWhere As String
        Dim clsGXReportFilterEnterprises As clsGXReportFilterEnterprises = Nothing
        Dim rdr As clsDbReader
        Dim strOrderBy As String

        'Lets create the where clause
        strWhere = String.Empty

        'Lets add conditions to WHERE clause
        strWhere &= "[RowID] = " & utlData.DbString(strRowID)

        strOrderBy = ""

        ' There is no empty-string guard here, so an empty RowID is still queried.
        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            clsGXReportFilterEnterprises = MapToObject(rdr)
        End While

        rdr.Close()

        Return clsGXReportFilterEnterprises

    End Function

#End Region

#Region " Delete "   'Generated

    Private Shared Function DeleteByKey(ByVal intReportFilter As Integer, ByVal strEnterpriseID As String) As Integer

        Dim strSql As String

        strSql = "DELETE FROM [ReportFilterEnterprises] WHERE "
        ' Deletes every row holding this ReportFilter and EnterpriseID pair, not just one.
        strSql += "[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND "
        strSql += "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)

        Return glbConnections.Connection.Execute(strSql)
    End Function

    ' Delete the passed object from the ReportFilterEnterprises table
    Public Shared Function Delete(ByRef obj As clsGXReportFilterEnterprises) As Integer

        ' Only the two key properties are used; RowID plays no part in the delete.
        Return DeleteByKey(obj.ReportFilter, obj.EnterpriseID)

    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim clsGXReportFilterEnterprises As clsGXReportFilterEnterprises
        Dim intCount As Integer = Nothing

        ' The matching rows are listed and the reader is closed first; each row is then deleted by
        ' its key pair. If two listed rows share a pair, the first delete removes both and the
        ' second matches nothing. The count is the sum of the Execute results, starting from 0.
        For Each clsGXReportFilterEnterprises In GetList(strWhere, "")
            intCount += Delete(clsGXReportFilterEnterprises)
        Next

        Return intCount

    End Function

    Public Shared Function DeleteAll() As Integer

        Return DeleteWhere("")

    End Function

#End Region

#Region " Select By Index "   'Generated

    'Index CountByEnterpriseID
    Public Shared Function CountByEnterpriseID(ByVal strEnterpriseID As String) As Integer
        ' Matches EnterpriseID alone across every ReportFilter value, with the ID formatted
        ' through DbStringFK.
        Return glbConnections.Connection.Count("[ReportFilterEnterprises]", "[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID))
    End Function

    'Index GetListByEnterpriseID
    Public Shared Function GetListByEnterpriseID(ByVal strEnterpriseID As String) As List(Of clsGXReportFilterEnterprises)
        ' Returns every link for this enterprise, in no set order.
        Return GetList("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID), "")
    End Function

    'Index GetDictionaryByEnterpriseID
    Public Shared Function GetDictionaryByEnterpriseID(ByVal strEnterpriseID As String) As Dictionary(Of String, clsGXReportFilterEnterprises)
        Return GetDictionary("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID), "")
    End Function

    'Index DeleteByEnterpriseID
    Public Shared Function DeleteByEnterpriseID(ByVal strEnterpriseID As String) As Integer
        ' Removes every link for this enterprise, whatever its filter, one row at a time through
        ' DeleteWhere.
        Return DeleteWhere("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID))
    End Function
#End Region

#Region "Custom"
    Public Shared Function GetEnterpriseNumberListByFilterId(ByVal intFilterId As mgrGXStatic.genmEnterpriseListType) As List(Of String)

        Dim lstEnterprises As List(Of String)
        Dim clsReportFilterEnterprises As clsGXReportFilterEnterprises

        lstEnterprises = New List(Of String)

        ' VB's & operator turns the enum into its numeric value, so the condition compares the
        ' ReportFilter column with that number. Ordering by EnterpriseID returns the IDs sorted by
        ' that column, and repeated IDs are kept.
        For Each clsReportFilterEnterprises In GetList("ReportFilter = " & intFilterId, "EnterpriseID")
            ' Only EnterpriseID is kept from each mapped row.
            lstEnterprises.Add(clsReportFilterEnterprises.EnterpriseID)
        Next

        Return lstEnterprises

    End Function

    Public Shared Function DeleteByFilter(ByVal intFilterId As mgrGXStatic.genmEnterpriseListType) As Integer
        ' Removes every row for the filter and returns the summed count from DeleteWhere, which is
        ' 0 when nothing matches.
        Return DeleteWhere("ReportFilter = " & intFilterId)
    End Function
#End Region

End Class
