Namespace AEDB
''' <summary>
''' SQL for the AccountComparisonReportData table (key CategoryID and AccountID), written from its
''' callers: the conversion (AEImport), prvGXAccounts.Delete and clsGXAccountComparisonReport*.
''' </summary>
Friend Class prvGXAccountComparisonReportData

    ''' <summary>A blank RowID gets a new GUID, which the caller's object keeps.</summary>
    Public Shared Function Insert(ByRef obj As clsGXAccountComparisonReportData) As Integer
        ' As in the other inserts, a RowID of Nothing counts as empty under the VB = test and gets
        ' a GUID. CategoryID and AccountID get no default and are passed exactly as the caller set
        ' them.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand("INSERT INTO [AccountComparisonReportData] ([RowID], [CategoryID], [AccountID]) VALUES (@RowID, @CategoryID, @AccountID)")
        cmd.AddParameter("@RowID", SqlDbType.UniqueIdentifier, obj.RowID)
        cmd.AddParameter("@CategoryID", SqlDbType.UniqueIdentifier, obj.CategoryID)
        cmd.AddParameter("@AccountID", SqlDbType.UniqueIdentifier, obj.AccountID)
        Insert = cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Function

    Public Shared Function Exists(ByVal strCategoryID As String, ByVal strAccountID As String) As Boolean
        ' The clause names both placeholders, and the result is True when at least one row pairs
        ' this category with this account.
        Return Count("[CategoryID] = @CategoryID AND [AccountID] = @AccountID", strCategoryID, strAccountID) > 0
    End Function

    Public Shared Function CountByCategoryID(ByVal strCategoryID As String) As Integer
        ' Passing Nothing for the account makes Count skip the @AccountID parameter, which matches
        ' this clause naming only @CategoryID.
        Return Count("[CategoryID] = @CategoryID", strCategoryID, Nothing)
    End Function

    Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
        ' Removes the account's rows from every category at once and returns the number deleted,
        ' which is 0 when the account had none.
        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand("DELETE FROM [AccountComparisonReportData] WHERE [AccountID] = @AccountID")
        cmd.AddParameter("@AccountID", SqlDbType.UniqueIdentifier, strAccountID)
        DeleteByAccountID = cmd.ExecuteNonQuery()
        cmd.Dispose()
    End Function

    ''' <summary>strAccountID is used only when strWhere names @AccountID.</summary>
    Private Shared Function Count(ByVal strWhere As String, ByVal strCategoryID As String, ByVal strAccountID As String) As Integer
        ' strWhere is joined into the SQL text, not bound. Its only callers, Exists and
        ' CountByCategoryID, pass fixed clauses, and the ID values go in as parameters.
        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand("SELECT COUNT(*) FROM [AccountComparisonReportData] WHERE " & strWhere)
        ' @CategoryID is bound on every call, and both clauses passed in refer to it.
        cmd.AddParameter("@CategoryID", SqlDbType.UniqueIdentifier, strCategoryID)
        ' The test is against Nothing only, so an empty-string account ID is still bound as a
        ' parameter.
        If strAccountID IsNot Nothing Then cmd.AddParameter("@AccountID", SqlDbType.UniqueIdentifier, strAccountID)
        Dim rdr As clsDbReader = cmd.ExecuteReader()
        ' COUNT(*) returns one row, so Read is not checked before GetValueInteger(0).
        rdr.Read()
        Count = rdr.GetValueInteger(0)
        rdr.Close()
        cmd.Dispose()
    End Function

End Class
End Namespace
