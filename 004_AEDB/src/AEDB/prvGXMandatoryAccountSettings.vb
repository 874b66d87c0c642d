' Reads and writes the MandatoryAccountSettings table through shared methods that build SQL text
' by concatenation and run it through Connection. Reads go through GetSelectString, which fixes
' the column order, then through a clsDbReader, and MapToObject turns each row into a
' clsGXMandatoryAccountSettings. A shared field caches one settings record: GetRecord loads and
' keeps the first row, SetRecord replaces it, and Update and ResetRecord clear it so the next
' GetRecord reads the database again. Insert fills in any empty key with a generated GUID before
' writing. The account columns are always formatted with utlData.DbStringFK, and the two key
' columns with utlData.DbString.
Imports clearObjects.glbConnections

Namespace AEDB
    Friend Class prvGXMandatoryAccountSettings
        ''' <summary>
        ''' Cached settings record shared by all callers; Nothing means it has not been loaded yet
        ''' or was cleared, so GetRecord will query the table on its next call.
        ''' </summary>
        Private Shared mobjMandatoryAccountSettings As clsGXMandatoryAccountSettings = Nothing

#Region "Insert statements"
        '''<summary>
        '''CRUD - Insert
        '''</summary>
        Public Shared Function Insert(ByRef obj As clsGXMandatoryAccountSettings) As Integer
            Dim lngResult As Integer
            Dim strSql As String


            ' Keys are generated only when empty, so a caller can supply its own IDs. Because the
            ' GUIDs are assigned to the object's properties, the caller's object holds the new
            ' keys after Insert returns.
            If obj.RowID = String.Empty Then
                obj.RowID = Connection.GetGuid()
            End If


            If obj.MandatoryAccountSettingID = String.Empty Then
                obj.MandatoryAccountSettingID = Connection.GetGuid()
            End If


            ' The column list here and the VALUES list below must stay in the same order. A new
            ' column also has to be added to Update, GetSelectString and the ordinals in
            ' MapToObject.
            strSql = "INSERT INTO [MandatoryAccountSettings] ("
            strSql = strSql & "[RowID],"
            strSql = strSql & "[MandatoryAccountSettingID],"
            strSql = strSql & "[RetainedEarningsAccountID],"
            strSql = strSql & "[CurrentEarningsAccountID],"
            strSql = strSql & "[CapitalGainsAccountID],"
            strSql = strSql & "[CapitalLossAccountID],"
            strSql = strSql & "[GSTReceivedAccountID],"
            strSql = strSql & "[GSTPaidAccountID],"
            strSql = strSql & "[PSTReceivedAccountID],"
            strSql = strSql & "[PSTPaidAccountID],"
            strSql = strSql & "[AccountsReceivableAccountID],"
            strSql = strSql & "[AccountsPayableAccountID],"
            strSql = strSql & "[DepreciationExpenseAccountID]) VALUES ("

            strSql = strSql & utlData.DbString(obj.RowID) & ","
            strSql = strSql & utlData.DbString(obj.MandatoryAccountSettingID) & ","
            ' Account references go through DbStringFK while the two keys above use DbString,
            ' matching the formatting used by Update and the CountBy/GetListBy filters.
            strSql = strSql & utlData.DbStringFK(obj.RetainedEarningsAccountID) & ","
            strSql = strSql & utlData.DbStringFK(obj.CurrentEarningsAccountID) & ","
            strSql = strSql & utlData.DbStringFK(obj.CapitalGainsAccountID) & ","
            strSql = strSql & utlData.DbStringFK(obj.CapitalLossAccountID) & ","
            strSql = strSql & utlData.DbStringFK(obj.GSTReceivedAccountID) & ","
            strSql = strSql & utlData.DbStringFK(obj.GSTPaidAccountID) & ","
            strSql = strSql & utlData.DbStringFK(obj.PSTReceivedAccountID) & ","
            strSql = strSql & utlData.DbStringFK(obj.PSTPaidAccountID) & ","
            strSql = strSql & utlData.DbStringFK(obj.AccountsReceivableAccountID) & ","
            strSql = strSql & utlData.DbStringFK(obj.AccountsPayableAccountID) & ","
            strSql = strSql & utlData.DbStringFK(obj.DepreciationExpenseAccountID) & ");"

            ' The value from Connection.Execute is returned unchanged, and the cached record is
            ' left as it is.
            lngResult = Connection.Execute(strSql)

            Return lngResult
        End Function
#End Region

#Region "Update statements"
        '''<summary>
        '''Crud - Update
        '''</summary>
        Public Shared Function Update(ByRef obj As clsGXMandatoryAccountSettings) As Integer
            Dim lngResult As Integer
            Dim strSql As String

            ' RowID and MandatoryAccountSettingID are not in the SET list, so the key cannot be
            ' changed through Update. It only selects the row in the WHERE clause.
            strSql = "UPDATE [MandatoryAccountSettings] SET "

            strSql = strSql & "[RetainedEarningsAccountID] = " & utlData.DbStringFK(obj.RetainedEarningsAccountID) & ","
            strSql = strSql & "[CurrentEarningsAccountID] = " & utlData.DbStringFK(obj.CurrentEarningsAccountID) & ","
            strSql = strSql & "[CapitalGainsAccountID] = " & utlData.DbStringFK(obj.CapitalGainsAccountID) & ","
            strSql = strSql & "[CapitalLossAccountID] = " & utlData.DbStringFK(obj.CapitalLossAccountID) & ","
            strSql = strSql & "[GSTReceivedAccountID] = " & utlData.DbStringFK(obj.GSTReceivedAccountID) & ","
            strSql = strSql & "[GSTPaidAccountID] = " & utlData.DbStringFK(obj.GSTPaidAccountID) & ","
            strSql = strSql & "[PSTReceivedAccountID] = " & utlData.DbStringFK(obj.PSTReceivedAccountID) & ","
            strSql = strSql & "[PSTPaidAccountID] = " & utlData.DbStringFK(obj.PSTPaidAccountID) & ","
            strSql = strSql & "[AccountsReceivableAccountID] = " & utlData.DbStringFK(obj.AccountsReceivableAccountID) & ","
            strSql = strSql & "[AccountsPayableAccountID] = " & utlData.DbStringFK(obj.AccountsPayableAccountID) & ","
            strSql = strSql & "[DepreciationExpenseAccountID] = " & utlData.DbStringFK(obj.DepreciationExpenseAccountID)


            ' GetPkWhereClause already starts with " WHERE ", so no separator is added here.
            strSql = strSql & GetPkWhereClause(obj)

            lngResult = Connection.Execute(strSql)

            ' The cache is cleared after every Update, even one that matched no row, so the next
            ' GetRecord reloads fresh values from the table.
            ResetRecord()

            Return lngResult
        End Function
#End Region

#Region "Select statements"
        '''<summary>
        '''Select
        '''</summary>
        Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
            Dim strSql As String

            ' The TOP form reuses the plain SELECT so both variants share the same columns, filter
            ' and ordering.
            strSql = GetSelectString(strWhere, strOrderBy)

            ' Substring(7) drops the leading "SELECT " (six letters plus the space), then the row
            ' limit is spliced in. For 5 rows, "SELECT [RowID], ..." becomes "SELECT TOP(" &
            ' utlData.DbString(5) & ") [RowID], ...".
            strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

            Return strSql

        End Function

        '''<summary>
        '''Select
        '''</summary>
        Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
            Dim strSql As String

            strSql = "SELECT "

            ' The order of these columns sets the ordinals 0 to 12 that MapToObject reads, so
            ' reordering them here shifts every mapped property.
            strSql = strSql & "[RowID], [MandatoryAccountSettingID], [RetainedEarningsAccountID], [CurrentEarningsAccountID], [CapitalGainsAccountID], [CapitalLossAccountID], [GSTReceivedAccountID], [GSTPaidAccountID], [PSTReceivedAccountID], [PSTPaidAccountID], [AccountsReceivableAccountID], [AccountsPayableAccountID], [DepreciationExpenseAccountID] "

            strSql = strSql & "FROM [MandatoryAccountSettings]"

            ' Len returns 0 for both Nothing and an empty string, so either one omits the clause.
            ' A non-empty strWhere or strOrderBy is inserted verbatim, so it must already be valid
            ' SQL.
            If Len(strWhere) > 0 Then strSql = strSql & " WHERE " & strWhere
            If Len(strOrderBy) > 0 Then strSql = strSql & " ORDER BY " & strOrderBy

            Return strSql
        End Function
#End Region

#Region "Where clause statements"
        ''' <summary>
        ''' Returns True when at least one row has the given MandatoryAccountSettingID. The ID is
        ''' formatted with DbString, the same way Insert writes it.
        ''' </summary>
        Public Shared Function Exists(ByVal strMandatoryAccountSettingID As String) As Boolean
            Dim strWhere As String = String.Empty
            strWhere = "[MandatoryAccountSettingID] = " & utlData.DbString(strMandatoryAccountSettingID)
            Return Count(strWhere) > 0
        End Function

        '''<summary>
        '''Crud - Count
        '''Returns the number of records that meet the filter criteria.
        '''</summary>
        Public Shared Function Count(ByVal strWhere As String) As Integer
            ' strWhere is passed to Connection.Count as given, so callers build the filter text
            ' themselves, as Exists and the CountBy methods do.
            Return Connection.Count("[MandatoryAccountSettings]", strWhere)
        End Function

        ''' <summary>
        ''' The row is identified by MandatoryAccountSettingID alone. RowID plays no part in
        ''' locating the record for Update.
        ''' </summary>
        Private Shared Function GetPkWhereClause(ByRef obj As clsGXMandatoryAccountSettings) As String
            Dim strWhere As String = " WHERE "

            strWhere = strWhere & "[MandatoryAccountSettingID] = " & utlData.DbString(obj.MandatoryAccountSettingID)

            Return strWhere
        End Function
#End Region

#Region "Data Reader"
        ''' <summary>
        ''' The returned reader is open; the caller is responsible for closing it, as GetList and
        ''' GetTopList do after their read loops.
        ''' </summary>
        Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
            Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
        End Function

        ''' <summary>
        ''' Same as the two-argument form but limited to intRows rows through the TOP variant of
        ''' GetSelectString.
        ''' </summary>
        Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
            Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
        End Function
#End Region

#Region "DataSet"
        ''' <summary>
        ''' Builds the same SELECT as the reader path but fills a DataSet through Connection instead
        ''' of returning rows one at a time.
        ''' </summary>
        Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
            Return Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
        End Function
#End Region

#Region "Object Mapping"
        ''' <summary>
        ''' Each property is filled from the column at the given ordinal. The numbers 0 to 12 must
        ''' match the column order written in GetSelectString.
        ''' </summary>
        Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXMandatoryAccountSettings
            Dim obj As New clsGXMandatoryAccountSettings

            With rdr
                .MapValue(obj.RowID, 0)
                .MapValue(obj.MandatoryAccountSettingID, 1)
                .MapValue(obj.RetainedEarningsAccountID, 2)
                .MapValue(obj.CurrentEarningsAccountID, 3)
                .MapValue(obj.CapitalGainsAccountID, 4)
                .MapValue(obj.CapitalLossAccountID, 5)
                .MapValue(obj.GSTReceivedAccountID, 6)
                .MapValue(obj.GSTPaidAccountID, 7)
                .MapValue(obj.PSTReceivedAccountID, 8)
                .MapValue(obj.PSTPaidAccountID, 9)
                .MapValue(obj.AccountsReceivableAccountID, 10)
                .MapValue(obj.AccountsPayableAccountID, 11)
                .MapValue(obj.DepreciationExpenseAccountID, 12)

            End With

            Return obj

        End Function
#End Region

#Region "Get Record / SetRecord"
        ''' <summary>
        ''' Returns the cached instance itself, so changes a caller makes to it are what later
        ''' GetRecord calls return until the cache is cleared or replaced.
        ''' </summary>
        Public Shared Function GetRecord() As clsGXMandatoryAccountSettings

            If Not mobjMandatoryAccountSettings Is Nothing Then
                Return mobjMandatoryAccountSettings
            Else
                Dim lst As List(Of clsGXMandatoryAccountSettings)
                ' Loads every row with no ORDER BY and keeps only the first one. When the table
                ' holds more than one row, which row comes first is left to the database.
                lst = GetListAll()
                If lst.Count > 0 Then
                    mobjMandatoryAccountSettings = lst(0)
                    Return lst(0)
                Else
                    ' An empty table is not cached, so every call keeps querying until a row
                    ' exists or SetRecord supplies one.
                    Return Nothing
                End If
            End If
        End Function

        ''' <summary>
        ''' Replaces the cached record without writing anything to the database. Passing Nothing has
        ''' the same effect as ResetRecord.
        ''' </summary>
        Public Shared Sub SetRecord(obj As clsGXMandatoryAccountSettings)
            mobjMandatoryAccountSettings = obj
        End Sub

        ''' <summary>
        ''' Clears the cache so the next GetRecord reads the table again. It has no failure path and
        ''' always returns True.
        ''' </summary>
        Public Shared Function ResetRecord() As Boolean
            mobjMandatoryAccountSettings = Nothing
            Return True
        End Function
#End Region

#Region "Support methods for GetList"
        '''<summary>
        '''Crud - GetList
        '''Returns a list of clsGXMandatoryAccountSettings objects that meet the filter criteria
        '''Sorted by the given sort order.
        '''</summary>
        Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXMandatoryAccountSettings)
            ' Reads every matching row into new objects through MapToObject and returns an empty
            ' list when nothing matches. The reader is closed once the loop ends.
            Dim obj As clsGXMandatoryAccountSettings
            Dim lst As New List(Of clsGXMandatoryAccountSettings)
            Dim rdr As clsDbReader

            rdr = GetDataReader(strWhere, strOrderBy)

            Do While rdr.Read
                obj = MapToObject(rdr)
                lst.Add(obj)
            Loop

            rdr.Close()

            Return lst

        End Function

        ''' <summary>
        ''' Works the same way as GetList but asks the database for at most intRows rows through the
        ''' TOP form of the SELECT.
        ''' </summary>
        Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXMandatoryAccountSettings)
            Dim obj As clsGXMandatoryAccountSettings
            Dim lst As New List(Of clsGXMandatoryAccountSettings)
            Dim rdr As clsDbReader

            rdr = GetDataReader(strWhere, strOrderBy, intRows)

            Do While rdr.Read
                obj = MapToObject(rdr)
                lst.Add(obj)
            Loop

            rdr.Close()

            Return lst
        End Function

        '''<summary>
        '''GetListAll
        '''</summary>
        Public Shared Function GetListAll() As List(Of clsGXMandatoryAccountSettings)
            ' Empty filter and empty order mean the WHERE and ORDER BY clauses are both left out,
            ' so all rows come back in database order.
            Return GetList(String.Empty, String.Empty)
        End Function
#End Region

#Region "FK methods for GetList"
        ''' <summary>
        ''' Each CountBy/GetListBy pair filters on one account column, formatting the value with
        ''' DbStringFK as Insert and Update do. This lets a caller see how many settings rows refer
        ''' to a given account.
        ''' </summary>
        Public Shared Function CountByRetainedEarningsAccountID(ByVal strRetainedEarningsAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[RetainedEarningsAccountID] = " & utlData.DbStringFK(strRetainedEarningsAccountID))
        End Function

        ''' <summary>
        ''' The filter is built the same way as in the matching CountBy method, so the list length
        ''' equals that count when no rows change between the two calls.
        ''' </summary>
        Public Shared Function GetListByRetainedEarningsAccountID(ByVal strRetainedEarningsAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[RetainedEarningsAccountID] = " & utlData.DbStringFK(strRetainedEarningsAccountID), String.Empty)
        End Function

        Public Shared Function CountByCurrentEarningsAccountID(ByVal strCurrentEarningsAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[CurrentEarningsAccountID] = " & utlData.DbStringFK(strCurrentEarningsAccountID))
        End Function

        Public Shared Function GetListByCurrentEarningsAccountID(ByVal strCurrentEarningsAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[CurrentEarningsAccountID] = " & utlData.DbStringFK(strCurrentEarningsAccountID), String.Empty)
        End Function

        Public Shared Function CountByCapitalGainsAccountID(ByVal strCapitalGainsAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[CapitalGainsAccountID] = " & utlData.DbStringFK(strCapitalGainsAccountID))
        End Function

        Public Shared Function GetListByCapitalGainsAccountID(ByVal strCapitalGainsAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[CapitalGainsAccountID] = " & utlData.DbStringFK(strCapitalGainsAccountID), String.Empty)
        End Function

        Public Shared Function CountByCapitalLossAccountID(ByVal strCapitalLossAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[CapitalLossAccountID] = " & utlData.DbStringFK(strCapitalLossAccountID))
        End Function

        Public Shared Function GetListByCapitalLossAccountID(ByVal strCapitalLossAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[CapitalLossAccountID] = " & utlData.DbStringFK(strCapitalLossAccountID), String.Empty)
        End Function

        ''' <summary>
        ''' The GST and PST pairs below follow the same pattern, each comparing only its own column.
        ''' </summary>
        Public Shared Function CountByGSTReceivedAccountID(ByVal strGSTReceivedAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[GSTReceivedAccountID] = " & utlData.DbStringFK(strGSTReceivedAccountID))
        End Function

        Public Shared Function GetListByGSTReceivedAccountID(ByVal strGSTReceivedAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[GSTReceivedAccountID] = " & utlData.DbStringFK(strGSTReceivedAccountID), String.Empty)
        End Function

        Public Shared Function CountByGSTPaidAccountID(ByVal strGSTPaidAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[GSTPaidAccountID] = " & utlData.DbStringFK(strGSTPaidAccountID))
        End Function

        Public Shared Function GetListByGSTPaidAccountID(ByVal strGSTPaidAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[GSTPaidAccountID] = " & utlData.DbStringFK(strGSTPaidAccountID), String.Empty)
        End Function

        Public Shared Function CountByPSTReceivedAccountID(ByVal strPSTReceivedAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[PSTReceivedAccountID] = " & utlData.DbStringFK(strPSTReceivedAccountID))
        End Function

        Public Shared Function GetListByPSTReceivedAccountID(ByVal strPSTReceivedAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[PSTReceivedAccountID] = " & utlData.DbStringFK(strPSTReceivedAccountID), String.Empty)
        End Function

        Public Shared Function CountByPSTPaidAccountID(ByVal strPSTPaidAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[PSTPaidAccountID] = " & utlData.DbStringFK(strPSTPaidAccountID))
        End Function

        Public Shared Function GetListByPSTPaidAccountID(ByVal strPSTPaidAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[PSTPaidAccountID] = " & utlData.DbStringFK(strPSTPaidAccountID), String.Empty)
        End Function

        Public Shared Function CountByAccountsReceivableAccountID(ByVal strAccountsReceivableAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[AccountsReceivableAccountID] = " & utlData.DbStringFK(strAccountsReceivableAccountID))
        End Function

        Public Shared Function GetListByAccountsReceivableAccountID(ByVal strAccountsReceivableAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[AccountsReceivableAccountID] = " & utlData.DbStringFK(strAccountsReceivableAccountID), String.Empty)
        End Function

        Public Shared Function CountByAccountsPayableAccountID(ByVal strAccountsPayableAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[AccountsPayableAccountID] = " & utlData.DbStringFK(strAccountsPayableAccountID))
        End Function

        Public Shared Function GetListByAccountsPayableAccountID(ByVal strAccountsPayableAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[AccountsPayableAccountID] = " & utlData.DbStringFK(strAccountsPayableAccountID), String.Empty)
        End Function

        ''' <summary>
        ''' Last of the per-column pairs. It counts rows whose depreciation expense column matches
        ''' the formatted account ID.
        ''' </summary>
        Public Shared Function CountByDepreciationExpenseAccountID(ByVal strDepreciationExpenseAccountID As String) As Integer
            Return Connection.Count("[MandatoryAccountSettings]", "[DepreciationExpenseAccountID] = " & utlData.DbStringFK(strDepreciationExpenseAccountID))
        End Function

        ''' <summary>
        ''' Returns the matching rows unsorted, because an empty order string omits the ORDER BY
        ''' clause.
        ''' </summary>
        Public Shared Function GetListByDepreciationExpenseAccountID(ByVal strDepreciationExpenseAccountID As String) As List(Of clsGXMandatoryAccountSettings)
            Return GetList("[DepreciationExpenseAccountID] = " & utlData.DbStringFK(strDepreciationExpenseAccountID), String.Empty)
        End Function

#End Region

    End Class
End Namespace
