Namespace AEDB
''' <summary>
''' SQL for the AccountComparisonReportCategories table (key CategoryID), written from its callers:
''' the conversion (AEImport) and clsGXAccountComparisonReport*.
''' </summary>
Friend Class prvGXAccountComparisonReportCategories

    ''' <summary>Blank RowID and CategoryID get new GUIDs, which the caller's object keeps.</summary>
    Public Shared Function Insert(ByRef obj As clsGXAccountComparisonReportCategories) As Integer
        ' Visual Basic's = on strings treats Nothing as equal to an empty string, so a RowID left
        ' as Nothing also gets a new GUID here. Because obj is ByRef and the property is set
        ' before the INSERT, the row and the caller hold the same value.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        ' CategoryID is the value GetByKey and Exists search on, so a caller that let this line
        ' make it must read it back from obj to find the row again. MapID gets no default and is
        ' passed exactly as the caller set it.
        If obj.CategoryID = String.Empty Then obj.CategoryID = glbConnections.Connection.GetGuid()

        ' Each @ placeholder is bound by one AddParameter call below, so a column added here needs
        ' a matching parameter. The three GUID columns are bound as UniqueIdentifier from string
        ' properties.
        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand("INSERT INTO [AccountComparisonReportCategories] ([RowID], [CategoryID], [MapID], [SortOrder], [Colour], [Description]) VALUES (@RowID, @CategoryID, @MapID, @SortOrder, @Colour, @Description)")
        cmd.AddParameter("@RowID", SqlDbType.UniqueIdentifier, obj.RowID)
        cmd.AddParameter("@CategoryID", SqlDbType.UniqueIdentifier, obj.CategoryID)
        cmd.AddParameter("@MapID", SqlDbType.UniqueIdentifier, obj.MapID)
        cmd.AddParameter("@SortOrder", SqlDbType.Int, obj.SortOrder)
        cmd.AddParameter("@Colour", SqlDbType.Int, obj.Colour)
        cmd.AddParameter("@Description", SqlDbType.NVarChar, obj.Description)
        ' The function returns whatever ExecuteNonQuery reports for this one-row INSERT. The
        ' command is disposed only after that value is stored.
        Insert = cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Function

    Public Shared Function Exists(ByVal strCategoryID As String) As Boolean
        ' Exists runs the full SELECT and builds an object only to test it against Nothing. It
        ' costs the same query as GetByKey and is True exactly when GetByKey would return an
        ' object.
        Return GetByKey(strCategoryID) IsNot Nothing
    End Function

    Public Shared Function GetByKey(ByVal strCategoryID As String) As clsGXAccountComparisonReportCategories
        ' The column order here fixes the ordinals 0 to 5 in the MapValue calls below, so
        ' reordering or adding a column means renumbering them.
        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand("SELECT [RowID], [CategoryID], [MapID], [SortOrder], [Colour], [Description] FROM [AccountComparisonReportCategories] WHERE [CategoryID] = @CategoryID")
        cmd.AddParameter("@CategoryID", SqlDbType.UniqueIdentifier, strCategoryID)
        Dim rdr As clsDbReader = cmd.ExecuteReader()
        ' The result starts as Nothing, so a CategoryID with no row returns Nothing rather than an
        ' empty object.
        GetByKey = Nothing
        ' Only the first row read is mapped. If several rows shared a CategoryID, the rest would
        ' be ignored.
        If rdr.Read() Then
            GetByKey = New clsGXAccountComparisonReportCategories
            rdr.MapValue(GetByKey.RowID, 0)
            rdr.MapValue(GetByKey.CategoryID, 1)
            rdr.MapValue(GetByKey.MapID, 2)
            rdr.MapValue(GetByKey.SortOrder, 3)
            rdr.MapValue(GetByKey.Colour, 4)
            rdr.MapValue(GetByKey.Description, 5)
        End If
        rdr.Close()
        cmd.Dispose()
    End Function

    Public Shared Function CountByMapID(ByVal strMapID As String) As Integer
        ' COUNT(*) yields exactly one row even when no category has this MapID. That is why the
        ' Read below is not checked, and an unused MapID gives 0.
        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand("SELECT COUNT(*) FROM [AccountComparisonReportCategories] WHERE [MapID] = @MapID")
        cmd.AddParameter("@MapID", SqlDbType.UniqueIdentifier, strMapID)
        Dim rdr As clsDbReader = cmd.ExecuteReader()
        rdr.Read()
        CountByMapID = rdr.GetValueInteger(0)
        rdr.Close()
        cmd.Dispose()
    End Function

End Class
End Namespace
