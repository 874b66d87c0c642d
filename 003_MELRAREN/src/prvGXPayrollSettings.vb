''' <summary>
''' Reads and writes rows of the PayrollSettings table by building SQL text and passing it to
''' glbConnections.Connection, and keeps one shared clsGXPayrollSettings as a cached copy of the
''' settings. Writes go through Insert and Update. Reads pass through GetSelectString into a
''' clsDbReader, which GetList walks row by row, turning each row into an object with MapToObject.
''' After the first read that finds a row, GetRecord serves that row from the shared field, and
''' Update clears the field so the next GetRecord reloads from the table. The Count and GetList
''' helpers each filter on one account or contact ID column.
''' </summary>
Friend Class prvGXPayrollSettings
    ''' <summary>
    ''' Shared cache used by GetRecord. Nothing means no row is cached, so the next GetRecord
    ''' queries the table. SetRecord replaces the cache and ResetRecord clears it.
    ''' </summary>
    Private Shared mobjPayrollSettings As clsGXPayrollSettings = Nothing

#Region "Data Access - Write"
    ''' <summary>
    ''' Adds one row and returns what Connection.Execute returns. obj is passed ByRef and any empty
    ''' key is filled before the SQL is built, so the caller sees the keys that were stored. The
    ''' column list and the VALUES list are matched by position, so a column added to one must go at
    ''' the same place in the other, and also in Update, GetSelectString and MapToObject.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXPayrollSettings) As Integer
        ' A key that is empty, or Nothing, which VB compares equal to String.Empty, gets a new
        ' GUID; a key the caller already set is kept as is.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
        If obj.PayrollSettingID = String.Empty Then obj.PayrollSettingID = glbConnections.Connection.GetGuid
        Dim strSQL As String = "INSERT INTO [PayrollSettings] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[PayrollSettingID],"
        strSQL = strSQL & "[ChequingAccountID],"
        strSQL = strSQL & "[VacationPayLiabilityAccountID],"
        strSQL = strSQL & "[AdvancesAccountID],"
        strSQL = strSQL & "[HSFAccountID],"
        strSQL = strSQL & "[WCBAccountID],"
        strSQL = strSQL & "[CRARemittanceContactID],"
        strSQL = strSQL & "[QuebecRemittanceContactID],"
        strSQL = strSQL & "[WCBRemittanceContactID],"
        strSQL = strSQL & "[RemittanceFrequency],"
        strSQL = strSQL & "[WCBRemittanceFrequency],"
        strSQL = strSQL & "[PreferredPayCycle],"
        strSQL = strSQL & "[ShowEmployeeNumberOnCheque],"
        strSQL = strSQL & "[ShowPayPeriodOnCheque],"
        strSQL = strSQL & "[VacationDisplayType],"
        strSQL = strSQL & "[VacationRate1],"
        strSQL = strSQL & "[VacationRate2],"
        strSQL = strSQL & "[VacationRate3],"
        strSQL = strSQL & "[VacationStart1],"
        strSQL = strSQL & "[VacationStart2],"
        strSQL = strSQL & "[VacationStart3],"
        strSQL = strSQL & "[LastTD1IndexDate],"
        strSQL = strSQL & "[AccountNumber],"
        strSQL = strSQL & "[QuebecAccountNumber],"
        strSQL = strSQL & "[PrintPayStubOnly]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.PayrollSettingID) & ","
        ' The eight account and contact ID columns are written through DbStringFK, while the two
        ' keys and the plain setting values use DbString.
        strSQL = strSQL & utlData.DbStringFK(obj.ChequingAccountID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.VacationPayLiabilityAccountID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.AdvancesAccountID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.HSFAccountID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.WCBAccountID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.CRARemittanceContactID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.QuebecRemittanceContactID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.WCBRemittanceContactID) & ","
        strSQL = strSQL & utlData.DbString(obj.RemittanceFrequency) & ","
        strSQL = strSQL & utlData.DbString(obj.WCBRemittanceFrequency) & ","
        strSQL = strSQL & utlData.DbString(obj.PreferredPayCycle) & ","
        strSQL = strSQL & utlData.DbString(obj.ShowEmployeeNumberOnCheque) & ","
        strSQL = strSQL & utlData.DbString(obj.ShowPayPeriodOnCheque) & ","
        strSQL = strSQL & utlData.DbString(obj.VacationDisplayType) & ","
        strSQL = strSQL & utlData.DbString(obj.VacationRate1) & ","
        strSQL = strSQL & utlData.DbString(obj.VacationRate2) & ","
        strSQL = strSQL & utlData.DbString(obj.VacationRate3) & ","
        strSQL = strSQL & utlData.DbString(obj.VacationStart1) & ","
        strSQL = strSQL & utlData.DbString(obj.VacationStart2) & ","
        strSQL = strSQL & utlData.DbString(obj.VacationStart3) & ","
        strSQL = strSQL & utlData.DbString(obj.LastTD1IndexDate) & ","
        strSQL = strSQL & utlData.DbString(obj.AccountNumber) & ","
        strSQL = strSQL & utlData.DbString(obj.QuebecAccountNumber) & ","
        strSQL = strSQL & utlData.DbString(obj.PrintPayStubOnly) & ");"
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    ''' <summary>
    ''' Rewrites every non-key column of the row whose PayrollSettingID matches obj, and returns the
    ''' Execute result. RowID and PayrollSettingID are not in the SET list, so this method cannot
    ''' change them.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXPayrollSettings) As Integer
        Dim strSQL As String = "UPDATE [PayrollSettings] SET "
        strSQL = strSQL & "[ChequingAccountID] = " & utlData.DbStringFK(obj.ChequingAccountID) & ","
        strSQL = strSQL & "[VacationPayLiabilityAccountID] = " & utlData.DbStringFK(obj.VacationPayLiabilityAccountID) & ","
        strSQL = strSQL & "[AdvancesAccountID] = " & utlData.DbStringFK(obj.AdvancesAccountID) & ","
        strSQL = strSQL & "[HSFAccountID] = " & utlData.DbStringFK(obj.HSFAccountID) & ","
        strSQL = strSQL & "[WCBAccountID] = " & utlData.DbStringFK(obj.WCBAccountID) & ","
        strSQL = strSQL & "[CRARemittanceContactID] = " & utlData.DbStringFK(obj.CRARemittanceContactID) & ","
        strSQL = strSQL & "[QuebecRemittanceContactID] = " & utlData.DbStringFK(obj.QuebecRemittanceContactID) & ","
        strSQL = strSQL & "[WCBRemittanceContactID] = " & utlData.DbStringFK(obj.WCBRemittanceContactID) & ","
        strSQL = strSQL & "[RemittanceFrequency] = " & utlData.DbString(obj.RemittanceFrequency) & ","
        strSQL = strSQL & "[WCBRemittanceFrequency] = " & utlData.DbString(obj.WCBRemittanceFrequency) & ","
        strSQL = strSQL & "[PreferredPayCycle] = " & utlData.DbString(obj.PreferredPayCycle) & ","
        strSQL = strSQL & "[ShowEmployeeNumberOnCheque] = " & utlData.DbString(obj.ShowEmployeeNumberOnCheque) & ","
        strSQL = strSQL & "[ShowPayPeriodOnCheque] = " & utlData.DbString(obj.ShowPayPeriodOnCheque) & ","
        strSQL = strSQL & "[VacationDisplayType] = " & utlData.DbString(obj.VacationDisplayType) & ","
        strSQL = strSQL & "[VacationRate1] = " & utlData.DbString(obj.VacationRate1) & ","
        strSQL = strSQL & "[VacationRate2] = " & utlData.DbString(obj.VacationRate2) & ","
        strSQL = strSQL & "[VacationRate3] = " & utlData.DbString(obj.VacationRate3) & ","
        strSQL = strSQL & "[VacationStart1] = " & utlData.DbString(obj.VacationStart1) & ","
        strSQL = strSQL & "[VacationStart2] = " & utlData.DbString(obj.VacationStart2) & ","
        strSQL = strSQL & "[VacationStart3] = " & utlData.DbString(obj.VacationStart3) & ","
        strSQL = strSQL & "[LastTD1IndexDate] = " & utlData.DbString(obj.LastTD1IndexDate) & ","
        strSQL = strSQL & "[AccountNumber] = " & utlData.DbString(obj.AccountNumber) & ","
        strSQL = strSQL & "[QuebecAccountNumber] = " & utlData.DbString(obj.QuebecAccountNumber) & ","
        ' This last assignment has no trailing comma because GetPkWhereClause appends the WHERE
        ' text directly after it.
        strSQL = strSQL & "[PrintPayStubOnly] = " & utlData.DbString(obj.PrintPayStubOnly)
        strSQL = strSQL & GetPkWhereClause(obj)

        ' The result is stored in the function name first, so ResetRecord can still run before the
        ' function returns.
        Update = glbConnections.Connection.Execute(strSQL)
        ' Clears the cached settings so that a later GetRecord rereads the row just written
        ' instead of returning the earlier copy.
        ResetRecord()
    End Function
#End Region

#Region "Data Access - Read"
    ''' <summary>
    ''' Builds the full SELECT through the two-argument overload, then replaces its first seven
    ''' characters, which are exactly "SELECT ", with "SELECT TOP(n) ". For example, intRows 5 gives
    ''' text that starts with SELECT TOP(, then the DbString form of 5, then ) [RowID], and keeps
    ''' the WHERE and ORDER BY as they were built.
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function

    ''' <summary>
    ''' strWhere and strOrderBy are pasted in as raw SQL, so callers pass fragments that are already
    ''' formatted, like the ones the helpers build with DbStringFK. An empty or Nothing argument has
    ''' length 0 and leaves its clause out, so GetList("", "") reads every row in whatever order the
    ''' database returns. The column order here fixes the indices that MapToObject reads.
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
        Dim strSQL As String = "SELECT "
        strSQL = strSQL & "[RowID], [PayrollSettingID], [ChequingAccountID], [VacationPayLiabilityAccountID], [AdvancesAccountID], [HSFAccountID], [WCBAccountID], [CRARemittanceContactID], [QuebecRemittanceContactID], [WCBRemittanceContactID], [RemittanceFrequency], [WCBRemittanceFrequency], [PreferredPayCycle], [ShowEmployeeNumberOnCheque], [ShowPayPeriodOnCheque], [VacationDisplayType], [VacationRate1], [VacationRate2], [VacationRate3], [VacationStart1], [VacationStart2], [VacationStart3], [LastTD1IndexDate], [AccountNumber], [QuebecAccountNumber], [PrintPayStubOnly] "
        strSQL = strSQL & "FROM [PayrollSettings]"
        If Len(strWhere) > 0 Then
            strSQL = strSQL & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSQL = strSQL & " ORDER BY " & strOrderBy
        End If

        Return strSQL
    End Function

    ''' <summary>
    ''' True when at least one row has the given PayrollSettingID; the check goes through Count.
    ''' </summary>
    Public Shared Function Exists(strPayrollSettingID As String) As Boolean
        Dim strSQL As String = String.Empty
        Return Count("[PayrollSettingID] = " & utlData.DbString(strPayrollSettingID)) > 0
    End Function

    ''' <summary>
    ''' True only when exactly one row has this RowID; zero rows or several rows give False.
    ''' </summary>
    Public Shared Function ExistsByRowID(strRowID As String) As Boolean
        Return glbConnections.Connection.Count("[PayrollSettings]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    ''' <summary>
    ''' True when any row uses this account in the vacation pay liability column.
    ''' ExistsByAdvancesAccountID below does the same for the advances column.
    ''' </summary>
    Public Shared Function ExistsByVacationPayLiabilityAccountID(strVacationPayLiabilityAccountID As String) As Boolean
        Return glbConnections.Connection.Count("[PayrollSettings]", "[VacationPayLiabilityAccountID] = " & utlData.DbStringFK(strVacationPayLiabilityAccountID)) > 0
    End Function

    Public Shared Function ExistsByAdvancesAccountID(strAdvancesAccountID As String) As Boolean
        Return glbConnections.Connection.Count("[PayrollSettings]", "[AdvancesAccountID] = " & utlData.DbStringFK(strAdvancesAccountID)) > 0
    End Function

    ''' <summary>
    ''' strWhere goes to Connection.Count unchanged, so it must already be a valid SQL condition or
    ''' empty.
    ''' </summary>
    Public Shared Function Count(strWhere As String) As Integer
        Return glbConnections.Connection.Count("[PayrollSettings]", strWhere)
    End Function

    ''' <summary>
    ''' Rows are identified by PayrollSettingID alone. The returned text starts with a space so it
    ''' can be appended straight after the SET list.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXPayrollSettings) As String
        Return " WHERE " &
            "[PayrollSettingID] = " & utlData.DbString(obj.PayrollSettingID)

    End Function

    ''' <summary>
    ''' GetList and GetTopList close the reader after the last row; other callers of these overloads
    ''' take over that duty.
    ''' </summary>
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    ''' <summary>
    ''' Runs the same query as the two-argument GetDataReader, but returns it through
    ''' Connection.GetDataset.
    ''' </summary>
    Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Copies the current reader row into a new object by column index, so index n here must match
    ''' the n-th column of GetSelectString, from 0 for RowID to 25 for PrintPayStubOnly. It does not
    ''' advance the reader, so call it only after rdr.Read has returned True.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPayrollSettings
        Dim obj As New clsGXPayrollSettings
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.PayrollSettingID, 1)
        rdr.MapValue(obj.ChequingAccountID, 2)
        rdr.MapValue(obj.VacationPayLiabilityAccountID, 3)
        rdr.MapValue(obj.AdvancesAccountID, 4)
        rdr.MapValue(obj.HSFAccountID, 5)
        rdr.MapValue(obj.WCBAccountID, 6)
        rdr.MapValue(obj.CRARemittanceContactID, 7)
        rdr.MapValue(obj.QuebecRemittanceContactID, 8)
        rdr.MapValue(obj.WCBRemittanceContactID, 9)
        rdr.MapValue(obj.RemittanceFrequency, 10)
        rdr.MapValue(obj.WCBRemittanceFrequency, 11)
        rdr.MapValue(obj.PreferredPayCycle, 12)
        rdr.MapValue(obj.ShowEmployeeNumberOnCheque, 13)
        rdr.MapValue(obj.ShowPayPeriodOnCheque, 14)
        rdr.MapValue(obj.VacationDisplayType, 15)
        rdr.MapValue(obj.VacationRate1, 16)
        rdr.MapValue(obj.VacationRate2, 17)
        rdr.MapValue(obj.VacationRate3, 18)
        rdr.MapValue(obj.VacationStart1, 19)
        rdr.MapValue(obj.VacationStart2, 20)
        rdr.MapValue(obj.VacationStart3, 21)
        rdr.MapValue(obj.LastTD1IndexDate, 22)
        rdr.MapValue(obj.AccountNumber, 23)
        rdr.MapValue(obj.QuebecAccountNumber, 24)
        rdr.MapValue(obj.PrintPayStubOnly, 25)

        Return obj
    End Function

    ''' <summary>
    ''' Returns the first row of an unfiltered, unordered read, or Nothing when the table is empty.
    ''' It neither reads nor fills the shared cache.
    ''' </summary>
    Public Shared Function GetRecordNoCache() As clsGXPayrollSettings
        Dim objRecords As List(Of clsGXPayrollSettings) = GetListAll()

        If objRecords.Count > 0 Then
            Return objRecords(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Returns the cached settings when there are any. Otherwise it reads all rows, then caches and
    ''' returns the first. An empty table returns Nothing and leaves the cache empty, so each later
    ''' call queries again until a row exists.
    ''' </summary>
    Public Shared Function GetRecord() As clsGXPayrollSettings
        If Not mobjPayrollSettings Is Nothing Then
            Return mobjPayrollSettings
        End If

        ' Every row is mapped although only the first is kept. No ORDER BY is given, so when there
        ' are several rows, the database decides which one comes first.
        Dim objRecords As List(Of clsGXPayrollSettings) = GetListAll()

        If objRecords.Count > 0 Then
            mobjPayrollSettings = objRecords(0)
            Return objRecords(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Replaces the cache with obj without touching the table; passing Nothing has the same effect
    ''' as ResetRecord.
    ''' </summary>
    Public Shared Sub SetRecord(obj As clsGXPayrollSettings)
        mobjPayrollSettings = obj
    End Sub

    ''' <summary>
    ''' Always returns True.
    ''' </summary>
    Public Shared Function ResetRecord() As Boolean
        mobjPayrollSettings = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Maps each matching row in the order the reader returns them. When no row matches, the result
    ''' is an empty list, not Nothing.
    ''' </summary>
    Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXPayrollSettings)
        Dim rdr As clsDbReader
        Dim objList As New List(Of clsGXPayrollSettings)
        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            objList.Add(MapToObject(rdr))
        End While

        ' The reader is closed only after the loop has read past the last row.
        rdr.Close()
        Return objList
    End Function

    ''' <summary>
    ''' Works like GetList but is limited to the first intRows rows through the TOP form of
    ''' GetSelectString.
    ''' </summary>
    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXPayrollSettings)
        Dim rdr As clsDbReader
        Dim objList As New List(Of clsGXPayrollSettings)
        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        While rdr.Read
            objList.Add(MapToObject(rdr))
        End While

        rdr.Close()
        Return objList
    End Function

    ''' <summary>
    ''' An empty filter and an empty order return every row of the table.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXPayrollSettings)
        Return GetList("", "")
    End Function

#End Region

#Region " Public Helpers "
    ''' <summary>
    ''' Each CountBy and GetListBy pair below filters on one ID column with an equality condition
    ''' built by DbStringFK, so the count and the list for the same ID describe the same rows.
    ''' </summary>
    Public Shared Function CountByChequingAccountID(strChequingAccountID As String) As Integer
        CountByChequingAccountID = glbConnections.Connection.Count("[PayrollSettings]", "[ChequingAccountID] = " & utlData.DbStringFK(strChequingAccountID))
    End Function

    Public Shared Function GetListByChequingAccountID(strChequingAccountID As String) As List(Of clsGXPayrollSettings)
        GetListByChequingAccountID = GetList("[ChequingAccountID] = " & utlData.DbStringFK(strChequingAccountID), "")
    End Function

    Public Shared Function CountByVacationPayLiabilityAccountID(strVacationPayLiabilityAccountID As String) As Integer
        CountByVacationPayLiabilityAccountID = glbConnections.Connection.Count("[PayrollSettings]", "[VacationPayLiabilityAccountID] = " & utlData.DbStringFK(strVacationPayLiabilityAccountID))
    End Function

    Public Shared Function GetListByVacationPayLiabilityAccountID(strVacationPayLiabilityAccountID As String) As List(Of clsGXPayrollSettings)
        GetListByVacationPayLiabilityAccountID = GetList("[VacationPayLiabilityAccountID] = " & utlData.DbStringFK(strVacationPayLiabilityAccountID), "")
    End Function

    Public Shared Function CountByAdvancesAccountID(strAdvancesAccountID As String) As Integer
        CountByAdvancesAccountID = glbConnections.Connection.Count("[PayrollSettings]", "[AdvancesAccountID] = " & utlData.DbStringFK(strAdvancesAccountID))
    End Function

    Public Shared Function GetListByAdvancesAccountID(strAdvancesAccountID As String) As List(Of clsGXPayrollSettings)
        GetListByAdvancesAccountID = GetList("[AdvancesAccountID] = " & utlData.DbStringFK(strAdvancesAccountID), "")
    End Function

    Public Shared Function CountByHSFAccountID(strHSFAccountID As String) As Integer
        CountByHSFAccountID = glbConnections.Connection.Count("[PayrollSettings]", "[HSFAccountID] = " & utlData.DbStringFK(strHSFAccountID))
    End Function

    Public Shared Function GetListByHSFAccountID(strHSFAccountID As String) As List(Of clsGXPayrollSettings)
        GetListByHSFAccountID = GetList("[HSFAccountID] = " & utlData.DbStringFK(strHSFAccountID), "")
    End Function

    Public Shared Function CountByWCBAccountID(strWCBAccountID As String) As Integer
        CountByWCBAccountID = glbConnections.Connection.Count("[PayrollSettings]", "[WCBAccountID] = " & utlData.DbStringFK(strWCBAccountID))
    End Function

    Public Shared Function GetListByWCBAccountID(strWCBAccountID As String) As List(Of clsGXPayrollSettings)
        GetListByWCBAccountID = GetList("[WCBAccountID] = " & utlData.DbStringFK(strWCBAccountID), "")
    End Function

    ''' <summary>
    ''' The contact ID helpers follow the same pattern as the account ID helpers above.
    ''' </summary>
    Public Shared Function CountByCRARemittanceContactID(strCRARemittanceContactID As String) As Integer
        CountByCRARemittanceContactID = glbConnections.Connection.Count("[PayrollSettings]", "[CRARemittanceContactID] = " & utlData.DbStringFK(strCRARemittanceContactID))
    End Function

    Public Shared Function GetListByCRARemittanceContactID(strCRARemittanceContactID As String) As List(Of clsGXPayrollSettings)
        GetListByCRARemittanceContactID = GetList("[CRARemittanceContactID] = " & utlData.DbStringFK(strCRARemittanceContactID), "")
    End Function

    Public Shared Function CountByQuebecRemittanceContactID(strQuebecRemittanceContactID As String) As Integer
        CountByQuebecRemittanceContactID = glbConnections.Connection.Count("[PayrollSettings]", "[QuebecRemittanceContactID] = " & utlData.DbStringFK(strQuebecRemittanceContactID))
    End Function

    Public Shared Function GetListByQuebecRemittanceContactID(strQuebecRemittanceContactID As String) As List(Of clsGXPayrollSettings)
        GetListByQuebecRemittanceContactID = GetList("[QuebecRemittanceContactID] = " & utlData.DbStringFK(strQuebecRemittanceContactID), "")
    End Function

    Public Shared Function CountByWCBRemittanceContactID(strWCBRemittanceContactID As String) As Integer
        CountByWCBRemittanceContactID = glbConnections.Connection.Count("[PayrollSettings]", "[WCBRemittanceContactID] = " & utlData.DbStringFK(strWCBRemittanceContactID))
    End Function

    ''' <summary>
    ''' This is the last of the per-column helpers; a new foreign key column would need its own pair
    ''' written the same way.
    ''' </summary>
    Public Shared Function GetListByWCBRemittanceContactID(strWCBRemittanceContactID As String) As List(Of clsGXPayrollSettings)
        GetListByWCBRemittanceContactID = GetList("[WCBRemittanceContactID] = " & utlData.DbStringFK(strWCBRemittanceContactID), "")
    End Function

#End Region

End Class
