Namespace AEDB
''' <summary>
''' SQL for the AccountComparisonReportMaps table (key MapID), written from its callers: the
''' conversion (AEImport) and clsGXAccountComparisonReportMaps/Categories.
''' </summary>
Friend Class prvGXAccountComparisonReportMaps

    ''' <summary>
    ''' Ends in WHERE and a space so GetFirst can append a condition. Its column order fixes the
    ''' ordinals 0 to 3 that GetFirst maps.
    ''' </summary>
    Private Const mcstrSelect As String = "SELECT [RowID], [MapID], [MapType], [Description] FROM [AccountComparisonReportMaps] WHERE "

    ''' <summary>Blank RowID and MapID get new GUIDs, which the caller's object keeps.</summary>
    Public Shared Function Insert(ByRef obj As clsGXAccountComparisonReportMaps) As Integer
        ' A Nothing RowID or MapID also counts as empty under the VB = test and gets a GUID.
        ' MapType and Description go in as given.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.MapID = String.Empty Then obj.MapID = glbConnections.Connection.GetGuid()

        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand("INSERT INTO [AccountComparisonReportMaps] ([RowID], [MapID], [MapType], [Description]) VALUES (@RowID, @MapID, @MapType, @Description)")
        cmd.AddParameter("@RowID", SqlDbType.UniqueIdentifier, obj.RowID)
        cmd.AddParameter("@MapID", SqlDbType.UniqueIdentifier, obj.MapID)
        cmd.AddParameter("@MapType", SqlDbType.NVarChar, obj.MapType)
        cmd.AddParameter("@Description", SqlDbType.NVarChar, obj.Description)
        Insert = cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Function

    Public Shared Function Exists(ByVal strMapID As String) As Boolean
        ' Exists runs the same SELECT as GetByKey and only checks the result against Nothing.
        Return GetByKey(strMapID) IsNot Nothing
    End Function

    Public Shared Function GetByKey(ByVal strMapID As String) As clsGXAccountComparisonReportMaps
        ' Both lookups use the single placeholder @Value, which GetFirst binds with the type the
        ' caller names: UniqueIdentifier for the key here, NVarChar for Description.
        Return GetFirst("[MapID] = @Value", SqlDbType.UniqueIdentifier, strMapID)
    End Function

    Public Shared Function GetByDescription(ByVal strDescription As String) As clsGXAccountComparisonReportMaps
        ' Description is not the key, so several maps can match. The query has no ORDER BY, so
        ' which matching row comes back first is left to the database.
        Return GetFirst("[Description] = @Value", SqlDbType.NVarChar, strDescription)
    End Function

    Private Shared Function GetFirst(ByVal strWhere As String, ByVal intType As SqlDbType, ByVal objValue As Object) As clsGXAccountComparisonReportMaps
        ' strWhere is concatenated into the SQL. Its only callers pass the two literal clauses
        ' above, and the value itself goes through @Value.
        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand(mcstrSelect & strWhere)
        cmd.AddParameter("@Value", intType, objValue)
        Dim rdr As clsDbReader = cmd.ExecuteReader()
        ' Nothing is returned when no row matches. Otherwise only the first row read is mapped.
        GetFirst = Nothing
        If rdr.Read() Then
            GetFirst = New clsGXAccountComparisonReportMaps
            rdr.MapValue(GetFirst.RowID, 0)
            rdr.MapValue(GetFirst.MapID, 1)
            rdr.MapValue(GetFirst.MapType, 2)
            rdr.MapValue(GetFirst.Description, 3)
        End If
        rdr.Close()
        cmd.Dispose()
    End Function

End Class
End Namespace
