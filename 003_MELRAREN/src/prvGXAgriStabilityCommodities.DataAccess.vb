' Reads and writes rows of the AgriStabilityCommodities table by building SQL text from fragments
' and running it on the shared glbConnections.Connection. Each value is wrapped by
' utlData.DbString. Every read goes through GetSelectString and GetDataReader, and MapToObject
' turns each reader row into a clsGXAgriStabilityCommodities by column position, so the select
' column list and the mapping indexes must stay in the same order. Insert, Update and Delete each
' write a synchronization log entry keyed by the object's RowID after their statement runs, while
' the table row itself is found by AgriStabilityCommodityID. The list, dictionary and
' single-object helpers differ mainly in the container they fill and in which matching row they
' keep.
Partial Friend Class prvGXAgriStabilityCommodities

    ' ****************************************************************
    ' Insert an object into the database
    '  Return: The number of rows affected
    '    Args: obj - reference to the object to be inserted
    ' Modification history:
    '
    ' Date      By      Reason
    ' ****************************************************************
    Public Shared Function Insert(ByRef obj As clsGXAgriStabilityCommodities) As Integer

        ' Blank keys are filled with new GUIDs before the SQL is built. The values are set on the
        ' passed object itself, so after the call the caller holds the keys that were written to
        ' the table.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If

        If obj.AgriStabilityCommodityID = String.Empty Then
            obj.AgriStabilityCommodityID = glbConnections.Connection.GetGuid
        End If

        ' Column names and values are appended in matching order. A new column has to be added to
        ' both lists here and also to GetSelectString and MapToObject.
        Dim strSQL = "INSERT INTO [AgriStabilityCommodities] ("

        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[AgriStabilityCommodityID],"
        strSQL = strSQL & "[CommodityType],"
        strSQL = strSQL & "[Description],"
        strSQL = strSQL & "[AgriStabilityCode]) VALUES ("

        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.AgriStabilityCommodityID) & ","
        strSQL = strSQL & utlData.DbString(obj.CommodityType) & ","
        strSQL = strSQL & utlData.DbString(obj.Description) & ","
        strSQL = strSQL & utlData.DbString(obj.AgriStabilityCode) & ");"

        Dim intRows As Integer = glbConnections.Connection.Execute(strSQL)

        ' The sync log entry is written after the statement runs, whatever row count it returned.
        ' It refers to the row by RowID, not by AgriStabilityCommodityID.
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.AgriStabilityCommodities, obj.RowID)

        Return intRows

    End Function

    ' ****************************************************************
    ' Update an object in the database
    '  Return: The number of rows affected
    '    Args: obj - reference to the object to be updated
    ' Modification history:
    '
    ' Date      By      Reason
    ' ****************************************************************
    Public Shared Function Update(ByRef obj As clsGXAgriStabilityCommodities) As Integer

        ' Only the three data columns are set. RowID and AgriStabilityCommodityID are not changed
        ' here, and the row is located by AgriStabilityCommodityID alone through GetPkWhereClause.
        Dim strSQL = "UPDATE [AgriStabilityCommodities] SET "

        strSQL = strSQL & "[CommodityType] = " & utlData.DbString(obj.CommodityType) & ","
        strSQL = strSQL & "[Description] = " & utlData.DbString(obj.Description) & ","
        strSQL = strSQL & "[AgriStabilityCode] = " & utlData.DbString(obj.AgriStabilityCode)

        ' The clause text starts with a space before WHERE, which is what separates it from the
        ' last SET value.
        strSQL = strSQL & GetPkWhereClause(obj)

        Dim intRows As Integer = glbConnections.Connection.Execute(strSQL)

        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.AgriStabilityCommodities, obj.RowID)

        Return intRows

    End Function

    ' ****************************************************************
    ' Get the base select SQL to retrieve one or more objects
    '  Return: The sql statement to retrieve the objects
    '    Args: strWhere - SQL where condition
    '          strOrderBy - SQL order by condition
    ' Modification history:
    '
    ' Date      By      Reason
    ' ****************************************************************
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strSQL As String

        strSQL = GetSelectString(strWhere, strOrderBy)

        ' Substring(7) drops the leading "SELECT " (six letters and a space) that the two-argument
        ' overload starts with. The result becomes SELECT TOP(n) followed by the unchanged column
        ' list, FROM, WHERE and ORDER BY text.
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)

        Return strSQL

    End Function

    ' ****************************************************************
    ' Get the base select SQL to retrieve one or more objects
    '  Return: The sql statement to retrieve the objects
    '    Args: strWhere - SQL where condition
    '          strOrderBy - SQL order by condition
    ' Modification history:
    '
    ' Date      By      Reason
    ' ****************************************************************
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        ' The five columns are listed in the order MapToObject reads them, indexes 0 to 4.
        Dim strSQL = "SELECT "

        strSQL = strSQL & "[RowID], [AgriStabilityCommodityID], [CommodityType], [Description], [AgriStabilityCode] "
        strSQL = strSQL & "FROM [AgriStabilityCommodities]"

        ' An empty or Nothing condition adds no WHERE, because Len gives 0 for both, so the
        ' statement selects every row.
        If Len(strWhere) > 0 Then
            strSQL = strSQL & " WHERE " & strWhere
        End If

        ' strOrderBy is appended as given, so it must already be valid ORDER BY text such as
        ' [Description].
        If Len(strOrderBy) > 0 Then
            strSQL = strSQL & " ORDER BY " & strOrderBy
        End If

        Return strSQL

    End Function

    ' ****************************************************************
    ' Check if an object exists in the database
    '  Return: TRUE if obj exists; FALSE if not
    '    Args: strAgriStabilityCommodityID - key of the object to check for
    ' Modification history:
    '
    ' Date      By      Reason
    ' ****************************************************************
    Public Shared Function Exists(ByVal strAgriStabilityCommodityID As String) As Boolean

        Dim strErrMsg = String.Empty

        ' The result is True for one or more matching rows, so a duplicated ID still counts as
        ' existing.
        Return (Count("[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID)) > 0)

    End Function

    ' ****************************************************************
    ' Check if an object exists in the database
    ' ****************************************************************
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

        ' This requires exactly one match: no row, or two rows sharing the RowID, both give False.
        Return (glbConnections.Connection.Count("[AgriStabilityCommodities]",
                                                "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)

    End Function
    ' ****************************************************************
    ' Count objects in the database
    '  Return: Number of objects that match the where condition
    '    Args: strWhere - SQL where condition
    ' Modification history:
    '
    ' Date      By      Reason
    ' ****************************************************************
    Public Shared Function Count(ByVal strWhere As String) As Integer

        ' The condition is raw SQL text. Callers build it with utlData.DbString around each value,
        ' as Exists and the GetCount functions do.
        Return glbConnections.Connection.Count("[AgriStabilityCommodities]", strWhere)

    End Function

    ' ****************************************************************
    ' Build the where clause to identify the row by primary key
    '  Return: Where clause that idenitifies the row
    '    Args: obj - object containing the primary key values
    ' Modification history:
    '
    ' Date      By      Reason
    ' ****************************************************************
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXAgriStabilityCommodities) As String

        GetPkWhereClause = " WHERE " &
           "[AgriStabilityCommodityID] = " & utlData.DbString(obj.AgriStabilityCommodityID)

    End Function

    ' ****************************************************************
    ' Get a DataReader for one or more objects
    '  Return: DataReader variable containing the rows selected
    '    Args: strWhere - SQL where condition
    '          strOrderBy - SQL order by condition
    ' Modification history:
    '
    ' Date      By      Reason
    ' ****************************************************************
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

        ' Returns an open reader that the caller must read and then Close, as the functions below
        ' do.
        GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

        ' Works like the two-argument overload but is limited to intRows rows through the TOP form
        ' of GetSelectString.
        GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

        GetDataSet = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function

    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgriStabilityCommodities

        MapToObject = New clsGXAgriStabilityCommodities

        ' Values are read by position, 0 for RowID through 4 for AgriStabilityCode, matching
        ' GetSelectString. Reordering either side moves values into the wrong properties.
        rdr.MapValue(MapToObject.RowID, 0)
        rdr.MapValue(MapToObject.AgriStabilityCommodityID, 1)
        rdr.MapValue(MapToObject.CommodityType, 2)
        rdr.MapValue(MapToObject.Description, 3)
        rdr.MapValue(MapToObject.AgriStabilityCode, 4)

    End Function

    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Hashtable

        Dim lstData As New Hashtable
        Dim obj As clsGXAgriStabilityCommodities
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            ' Each object is keyed by its GetListKey. Hashtable.Add throws on a repeated key, and
            ' the Finally block still closes the reader in that case.
            Do While rdr.Read
                obj = MapToObject(rdr)
                lstData.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try

        Return lstData

    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.ArrayList

        Dim lstData As New ArrayList
        Dim obj As clsGXAgriStabilityCommodities
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)
        ' Objects are added in the reader's order, so strOrderBy sets the list order.
        Do While rdr.Read
            obj = MapToObject(rdr)
            lstData.Add(obj)
        Loop
        rdr.Close()

        Return lstData

    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXAgriStabilityCommodities)

        Dim lstData As New List(Of clsGXAgriStabilityCommodities)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            lstData.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return lstData

    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXAgriStabilityCommodities)

        Dim lstData As New List(Of clsGXAgriStabilityCommodities)
        Dim rdr As clsDbReader

        ' intRows caps the result at the database. For example, with intRows 10 and 25 matching
        ' rows, only the first 10 in strOrderBy order come back.
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            lstData.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return lstData

    End Function

    Public Shared Function GetListAll() As List(Of clsGXAgriStabilityCommodities)

        ' The empty condition selects every row, sorted by Description.
        Return GetList("", "[Description]")

    End Function

    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXAgriStabilityCommodities)

        Dim lstData As New Dictionary(Of String, clsGXAgriStabilityCommodities)
        Dim obj As clsGXAgriStabilityCommodities
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read
                obj = MapToObject(rdr)
                ' Dictionary.Add throws ArgumentException on a duplicate GetListKey. The Finally
                ' block closes the reader either way.
                lstData.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try

        Return lstData

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXAgriStabilityCommodities)

        Return GetDictionary("", "[Description]")

    End Function

    Public Shared Function CountAll() As Integer

        Return Count("")

    End Function


    Public Shared Function GetByKey(ByVal strAgriStabilityCommodityID As String) As clsGXAgriStabilityCommodities

        Dim obj As clsGXAgriStabilityCommodities = Nothing
        Dim rdr As clsDbReader
        Dim strErrMsg = String.Empty

        ' An empty ID returns Nothing without running a query.
        If strAgriStabilityCommodityID = String.Empty Then
            Return Nothing
        End If

        ' get commodity with matching id or data will be nothing
        rdr = GetDataReader("[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID), "")
        ' Each matching row overwrites obj. With several matches the last one read is returned,
        ' and with none obj stays Nothing.
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function

    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXAgriStabilityCommodities

        Dim obj As clsGXAgriStabilityCommodities = Nothing
        Dim rdr As clsDbReader
        Dim strErrMsg = String.Empty


        ' get commodity with matching id or data will be nothing
        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
        ' Unlike GetByKey, there is no empty check here. An empty RowID is still queried and
        ' returns Nothing when no row has that value.
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function

    Private Shared Function DeleteByKey(ByVal strAgriStabilityCommodityID As String) As Integer

        ' Deletes by AgriStabilityCommodityID only and writes no sync entry; Delete is the public
        ' path that adds the entry.
        Dim strSQL As String = "DELETE FROM [AgriStabilityCommodities] WHERE "

        strSQL = strSQL & "[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID)

        Return glbConnections.Connection.Execute(strSQL)

    End Function

    Public Shared Function Delete(ByRef obj As clsGXAgriStabilityCommodities) As Integer

        Dim intRows As Integer = DeleteByKey(obj.AgriStabilityCommodityID)

        ' The log entry is written even when intRows is 0.
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.AgriStabilityCommodities, obj.RowID)

        Return intRows

    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim intRows As Integer
        ' Matching rows are loaded first and then deleted one at a time through Delete, so each
        ' removal gets its own sync log entry. For example, three matching rows each removed give
        ' 1 + 1 + 1 = 3.
        Dim lst As List(Of clsGXAgriStabilityCommodities) = GetList(strWhere, "")

        For Each obj In lst
            intRows = intRows + Delete(obj)
        Next

        Return intRows

    End Function
    Public Shared Function DeleteAll() As Integer

        ' The empty condition makes GetList select every row, so every commodity is deleted and
        ' logged individually.
        Return DeleteWhere("")

    End Function
    Public Shared Function GetByCommodityTypeDescriptionAgriStabilityCode(intCommodityType As Integer, strDescription As String, strAgriStabilityCode As String) As clsGXAgriStabilityCommodities

        Dim obj As clsGXAgriStabilityCommodities = Nothing
        Dim rdr As clsDbReader
        Dim strErrMsg = String.Empty

        ' All three values must match. If several rows match, the loop keeps the last one read,
        ' and with none the result is Nothing.
        rdr = GetDataReader(("[CommodityType] = " & utlData.DbString(intCommodityType) & " AND ") &
                            ("[Description] = " & utlData.DbString(strDescription) & " AND ") &
                            ("[AgriStabilityCode] = " & utlData.DbString(strAgriStabilityCode)), "")
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function
    Public Shared Function GetByTypeDescriptionAndCode(ByVal intCommodityType As Integer, ByVal strDescription As String, ByVal strAgriStabilityCode As String) As clsGXAgriStabilityCommodities

        Dim obj As clsGXAgriStabilityCommodities
        Dim lst As ArrayList


        lst = GetArrayList("[CommodityType] = " & utlData.DbString(intCommodityType) & " " &
                           "AND [Description] = " & utlData.DbString(strDescription) & " " &
                           "AND [AgriStabilityCode] = " & utlData.DbString(strAgriStabilityCode), "")

        ' This takes the first element of a result with no ORDER BY, while
        ' GetByCommodityTypeDescriptionAgriStabilityCode keeps the last. The two agree when at
        ' most one row matches.
        If lst.Count > 0 Then
            obj = lst(0)
        Else
            obj = Nothing
        End If

        Return obj

    End Function
    Public Shared Function GetCountByTypeDescriptionAndCode(ByVal intCommodityType As Integer,
                                                           ByVal strDescription As String,
                                                           ByVal strAgriStabilityCode As String) As Integer

        Return (Count("[CommodityType] = " & utlData.DbString(intCommodityType) & " " &
            "AND [Description] = " & utlData.DbString(strDescription) & " " &
            "AND [AgriStabilityCode] = " & utlData.DbString(strAgriStabilityCode)))

    End Function

    Public Shared Function GetCountByTypeDescriptionAndCodeExcludeID(ByVal intCommodityType As Integer,
                                                           ByVal strDescription As String,
                                                           ByVal strAgriStabilityCode As String,
                                                           ByVal strAgriStabilityCommodityID As String) As Integer

        ' The extra <> condition leaves out the row with the given ID. A result above zero
        ' therefore means some other commodity already has the same type, description and code.
        Return (Count("[CommodityType] = " & utlData.DbString(intCommodityType) & " " &
            "AND [Description] = " & utlData.DbString(strDescription) & " " &
            "AND [AgriStabilityCode] = " & utlData.DbString(strAgriStabilityCode) & " " &
            "AND [AgriStabilityCommodityID] <> " & utlData.DbString(strAgriStabilityCommodityID)))

    End Function

    Public Shared Function GetListByCommodityType(intCommodityType As Integer) As List(Of clsGXAgriStabilityCommodities)

        Return GetList("[CommodityType] = " & utlData.DbString(intCommodityType), "[Description]")

    End Function
    Public Shared Function GetListByCommodityTypeOrAccountID(intCommodityType As Integer, strAccountID As String) As List(Of clsGXAgriStabilityCommodities)

        ' The correlated EXISTS also returns commodities of any type that appear on a
        ' TransactionDetails row for strAccountID. The unqualified [AgriStabilityCommodityID]
        ' there is the TransactionDetails column, compared with the fully named outer column.
        Return GetList("[CommodityType] = " & utlData.DbString(intCommodityType) & " " &
                       "OR EXISTS (SELECT NULL FROM [TransactionDetails] " &
                       "WHERE [AccountID] = " & utlData.DbString(strAccountID) & " " &
                       "AND [AgriStabilityCommodityID] = [AgriStabilityCommodities].[AgriStabilityCommodityID])",
                       "[Description]")

    End Function
    Public Shared Function GetListByCommodityTypeAndList(intCommodityType As Integer, objDetails As clsGXInventoryDetails) As List(Of clsGXAgriStabilityCommodities)

        Dim lst As New List(Of String)
        Dim str As String = String.Empty

        ' Collects each distinct, non-empty commodity ID from the details. lst only guards against
        ' repeats, while str builds the DbString values separated by commas.
        For Each objDetail In objDetails.Details
            If objDetail.AgriStabilityCommodityID <> String.Empty AndAlso
                Not lst.Contains(objDetail.AgriStabilityCommodityID) Then
                lst.Add(objDetail.AgriStabilityCommodityID)
                If str <> String.Empty Then
                    str = str & ","
                End If
                str = str & utlData.DbString(objDetail.AgriStabilityCommodityID)
            End If
        Next

        If str <> String.Empty Then
            ' For details with IDs a, b, a and empty, str holds the quoted a and b, and the filter
            ' becomes the type test OR [AgriStabilityCommodityID] IN (a, b). With no IDs, only the
            ' type test remains, so no empty IN list is produced.
            str = " OR [AgriStabilityCommodityID] IN (" & str & ")"
        End If

        Return GetList("[CommodityType] = " & utlData.DbString(intCommodityType) & str, "[Description]")

    End Function
    ''' <summary>
    ''' Holds a commodity type, English and French descriptions and an AgriStabilityCode, all set
    ''' once by the constructor.
    ''' </summary>
    Private Class clsGXAgriStabilityCommoditiesFed
        Public Sub New(intCommodityType As Integer, strDescriptionEnglish As String, strDescriptionFrench As String, strAgriStabilityCode As String)
            CommodityType = intCommodityType
            DescriptionEnglish = strDescriptionEnglish
            DescriptionFrench = strDescriptionFrench
            AgriStabilityCode = strAgriStabilityCode
        End Sub
        Public Property CommodityType As Integer
        Public Property DescriptionEnglish As String
        Public Property DescriptionFrench As String
        Public Property AgriStabilityCode As String
    End Class

End Class
