' Static data-access classes for three tables: RepairLog, ReportColumnSettings and
' ReportFilterAccounts. Each class builds SQL text by concatenating values passed through utlData,
' runs it through Connection, and maps reader rows back into the matching cls object. Reads go
' through a private GetSelectString, then GetDataReader, then MapToObject by column ordinal; the
' list, dictionary and lookup methods loop over that reader and close it when done. Writes target
' one row through a primary-key WHERE clause. DeleteWhere loads the matching rows first and then
' deletes them one at a time by key. ReportColumnSettings falls back to built-in defaults when a
' report type has no stored settings.
Imports AEDb
Imports AEDbAssistant
Imports System.Data.SqlClient

''' <summary>
''' Works on RepairLog rows, whose key is the integer TrackingNumber.
''' </summary>
Friend Class prvGXRepairLog

    ''' <summary>
    ''' Returns whatever Connection.Execute reports for the INSERT. A TrackingNumber of 0 is treated
    ''' as not yet assigned.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXRepairLog) As Integer
        ' Draws the next TrackingNumber from Connection.GetSequence before the SQL is built, so
        ' the new key goes into the INSERT. The caller's object also keeps it, so a later Update
        ' or Delete on the same instance targets the inserted row.
        If obj.TrackingNumber = 0 Then obj.TrackingNumber = Connection.GetSequence("[RepairLog]", "[TrackingNumber]")
        Dim strSql As String
        strSql = "INSERT INTO [RepairLog] ("
        strSql = strSql & "[TrackingNumber],"
        strSql = strSql & "[RepairedBy],"
        strSql = strSql & "[RepairedDate],"
        strSql = strSql & "[Notes]) VALUES ("
        ' Values are appended in the same order as the column list above. Adding a column means
        ' changing both lists together.
        strSql = strSql & utlData.DbString(obj.TrackingNumber) & ","
        strSql = strSql & utlData.DbString(obj.RepairedBy) & ","
        strSql = strSql & utlData.DbString(obj.RepairedDate) & ","
        strSql = strSql & utlData.DbString(obj.Notes) & ");"
        Return Connection.Execute(strSql)
    End Function

    ''' <summary>
    ''' TrackingNumber appears only in the WHERE clause, so this can change the other three columns
    ''' but never the key.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXRepairLog) As Integer
        Dim strSql As String
        strSql = "UPDATE [RepairLog] SET "
        strSql = strSql & "[RepairedBy] = " & utlData.DbString(obj.RepairedBy) & ","
        strSql = strSql & "[RepairedDate] = " & utlData.DbString(obj.RepairedDate) & ","
        ' No trailing comma here, because the key clause that follows supplies its own leading
        ' space and WHERE.
        strSql = strSql & "[Notes] = " & utlData.DbString(obj.Notes)
        strSql = strSql & GetPkWhereClause(obj)
        Return Connection.Execute(strSql)
    End Function

    ''' <summary>
    ''' Builds the normal SELECT and then swaps its first seven characters, the text "SELECT " with
    ''' its trailing space, for "SELECT TOP(n) ". With intRows 10 the result starts with TOP(10)
    ''' followed by the same column list, FROM, WHERE and ORDER BY. This depends on the two-argument
    ''' overload still starting with exactly "SELECT ".
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSelect As String
        strSelect = GetSelectString(strWhere, strOrderBy)
        strSelect = "SELECT TOP(" & UTLDATA.DbString(intRows) & ") " & strSelect.Substring(7)
        Return strSelect
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSelect As String
        strSelect = "SELECT "
        ' The column order here fixes the ordinals 0 to 3 that MapToObject reads. Reordering or
        ' inserting a column must be matched there.
        strSelect &= "[TrackingNumber], [RepairedBy], [RepairedDate], [Notes] "
        strSelect &= "FROM [RepairLog]"
        ' Len returns 0 for both an empty string and Nothing, so either one leaves out the WHERE
        ' or ORDER BY clause entirely.
        If Len(strWhere) > 0 Then strSelect &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSelect &= " ORDER BY " & strOrderBy
        Return strSelect
    End Function

    Public Shared Function Exists(ByVal intTrackingNumber As Integer) As Boolean
        Dim strSelect As String = String.Empty
        ' Counts the rows with this TrackingNumber and reports True for one or more.
        Return Count("[TrackingNumber] = " & utlData.DbString(intTrackingNumber)) > 0
    End Function

    ''' <summary>
    ''' strWhere is raw SQL condition text without the WHERE keyword, and it is handed on unchanged.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return Connection.Count("[RepairLog]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXRepairLog) As String
        ' The leading space lets Update append this directly after its last SET value.
        GetPkWhereClause = " WHERE "
        GetPkWhereClause &= "[TrackingNumber] = " & utlData.DbString(obj.TrackingNumber)
    End Function

    ''' <summary>
    ''' The reader stays open. The collection methods in this class close it after their loops, and
    ''' any other caller must close it too.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    ''' <summary>
    ''' Uses the same SELECT text as GetDataReader but returns a DataSet from Connection.GetDataset.
    ''' </summary>
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        GetDataSet = Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Reads the current reader row by ordinal into a new object. It does not advance the reader,
    ''' so callers must have called Read first.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXRepairLog
        Dim obj As New clsGXRepairLog
        With obj
            rdr.MapValue(.TrackingNumber, 0)
            rdr.MapValue(.RepairedBy, 1)
            rdr.MapValue(.RepairedDate, 2)
            rdr.MapValue(.Notes, 3)
        End With
        Return obj
    End Function

    ''' <summary>
    ''' Keys each object by its GetListKey. Hashtable.Add throws if two rows produce the same key,
    ''' and in that case the reader is not closed here.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        GetHashTable = New Hashtable
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            Dim obj As clsGXRepairLog = MapToObject(rdr)
            GetHashTable.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()
    End Function

    ''' <summary>
    ''' Keeps the database row order, which is set by strOrderBy when it is given.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        GetArrayList = New ArrayList
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            Dim obj As clsGXRepairLog = MapToObject(rdr)
            GetArrayList.Add(obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXRepairLog)
        GetList = New List(Of clsGXRepairLog)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            GetList.Add(MapToObject(rdr))
        Loop
        rdr.Close()
    End Function

    ''' <summary>
    ''' Same as GetList, but goes through the TOP(n) select so at most intRows rows come back.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXRepairLog)
        GetTopList = New List(Of clsGXRepairLog)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            GetTopList.Add(MapToObject(rdr))
        Loop
        rdr.Close()
    End Function

    ''' <summary>
    ''' Passing empty strings omits both WHERE and ORDER BY.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXRepairLog)
        Return GetList("", "")
    End Function

    ''' <summary>
    ''' Same loop as GetHashTable, giving a typed Dictionary. Dictionary.Add also throws on a
    ''' duplicate GetListKey.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXRepairLog)
        GetDictionary = New Dictionary(Of String, clsGXRepairLog)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            Dim obj As clsGXRepairLog = MapToObject(rdr)
            GetDictionary.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXRepairLog)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' Returns Nothing when no row matches. If several rows match, the loop keeps overwriting the
    ''' result, so the last row read wins.
    ''' </summary>
    Public Shared Function GetByKey(ByVal intTrackingNumber As Integer) As clsGXRepairLog
        GetByKey = Nothing
        Dim rdr As clsDbReader
        Dim strSelect As String = String.Empty
        rdr = GetDataReader("[TrackingNumber] = " & utlData.DbString(intTrackingNumber), "")
        Do While rdr.Read()
            GetByKey = MapToObject(rdr)
        Loop
        rdr.Close()
    End Function

    ''' <summary>
    ''' Private, so outside code deletes through Delete with an object, or through DeleteWhere.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal intTrackingNumber As Integer) As Integer
        Dim strDelete As String
        strDelete = "DELETE FROM [RepairLog] WHERE "
        strDelete &= "[TrackingNumber] = " & utlData.DbString(intTrackingNumber)
        Return Connection.Execute(strDelete)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXRepairLog) As Integer
        Return DeleteByKey(obj.TrackingNumber)
    End Function

    ''' <summary>
    ''' Reads the matching rows into a list first, then deletes them one by one by their key, adding
    ''' up what each Delete returns. The function's return variable starts at 0, so no matches
    ''' returns 0. An empty filter goes through every row, which is how DeleteAll works.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        For Each obj In GetList(strWhere, "")
            DeleteWhere += Delete(obj)
        Next
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' Asks the database for MAX(RepairedDate) through Connection.GetItemDateTime.
    ''' </summary>
    Public Shared Function GetLastRepairedDate() As DateTime
        Return Connection.GetItemDateTime("SELECT MAX([RepairedDate]) FROM [RepairLog]")
    End Function

End Class

''' <summary>
''' Works on ReportColumnSettings rows. The key is the string ReportColumnSettingID, and RowID is a
''' second GUID column with its own lookups.
''' </summary>
Friend Class prvGXReportColumnSettings

    ''' <summary>
    ''' Each GUID is generated only when its property is empty, so a caller can supply either one in
    ''' advance.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXReportColumnSettings) As Integer
        If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid()
        If obj.ReportColumnSettingID = String.Empty Then obj.ReportColumnSettingID = Connection.GetGuid()
        Dim strSql As String
        strSql = "INSERT INTO [ReportColumnSettings] ("
        strSql = strSql & "[RowID],"
        strSql = strSql & "[ReportColumnSettingID],"
        strSql = strSql & "[ReportType],"
        strSql = strSql & "[ColumnName],"
        strSql = strSql & "[IsVisible],"
        strSql = strSql & "[VisibleIndex]) VALUES ("
        strSql = strSql & utlData.DbString(obj.RowID) & ","
        strSql = strSql & utlData.DbString(obj.ReportColumnSettingID) & ","
        strSql = strSql & utlData.DbString(obj.ReportType) & ","
        strSql = strSql & utlData.DbString(obj.ColumnName) & ","
        strSql = strSql & utlData.DbString(obj.IsVisible) & ","
        strSql = strSql & utlData.DbString(obj.VisibleIndex) & ");"
        Return Connection.Execute(strSql)
    End Function

    ''' <summary>
    ''' Matches the row by ReportColumnSettingID. RowID and the key are not in the SET list, so they
    ''' stay as they were inserted.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXReportColumnSettings) As Integer
        Dim strSql As String
        strSql = "UPDATE [ReportColumnSettings] SET "
        strSql = strSql & "[ReportType] = " & utlData.DbString(obj.ReportType) & ","
        strSql = strSql & "[ColumnName] = " & utlData.DbString(obj.ColumnName) & ","
        strSql = strSql & "[IsVisible] = " & utlData.DbString(obj.IsVisible) & ","
        strSql = strSql & "[VisibleIndex] = " & utlData.DbString(obj.VisibleIndex)
        strSql = strSql & GetPkWhereClause(obj)
        Return Connection.Execute(strSql)
    End Function

    ''' <summary>
    ''' Same prefix swap as in the RepairLog class: removes the seven-character "SELECT " and
    ''' prepends "SELECT TOP(n) ".
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSelect As String
        strSelect = GetSelectString(strWhere, strOrderBy)
        strSelect = "SELECT TOP(" & UTLDATA.DbString(intRows) & ") " & strSelect.Substring(7)
        Return strSelect
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSelect As String
        strSelect = "SELECT "
        ' Ordinals 0 to 5 used by MapToObject follow this column order.
        strSelect &= "[RowID], [ReportColumnSettingID], [ReportType], [ColumnName], [IsVisible], [VisibleIndex] "
        strSelect &= "FROM [ReportColumnSettings]"
        If Len(strWhere) > 0 Then strSelect &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSelect &= " ORDER BY " & strOrderBy
        Return strSelect
    End Function

    ''' <summary>
    ''' Checks by ReportColumnSettingID. The RowID check below uses a separate comparison.
    ''' </summary>
    Public Shared Function Exists(ByVal strReportColumnSettingID As String) As Boolean
        Dim strSelect As String = String.Empty
        Return Count("[ReportColumnSettingID] = " & utlData.DbString(strReportColumnSettingID)) > 0
    End Function

    ''' <summary>
    ''' Formats the RowID with DbStringFK and is True only when exactly one row matches, unlike
    ''' Exists, which accepts any positive count.
    ''' </summary>
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        Return Connection.Count("[ReportColumnSettings]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return Connection.Count("[ReportColumnSettings]", strWhere)
    End Function

    ''' <summary>
    ''' The key clause uses ReportColumnSettingID alone, and Update and DeleteByKey both rely on it.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXReportColumnSettings) As String
        GetPkWhereClause = " WHERE "
        GetPkWhereClause &= "[ReportColumnSettingID] = " & utlData.DbString(obj.ReportColumnSettingID)
    End Function

    ''' <summary>
    ''' The returned reader must be closed by the caller. The loops below do this after reading
    ''' every row.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        GetDataSet = Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Reads the current row only; fields are taken by ordinal 0 to 5.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXReportColumnSettings
        Dim obj As New clsGXReportColumnSettings
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.ReportColumnSettingID, 1)
            rdr.MapValue(.ReportType, 2)
            rdr.MapValue(.ColumnName, 3)
            rdr.MapValue(.IsVisible, 4)
            rdr.MapValue(.VisibleIndex, 5)
        End With
        Return obj
    End Function

    ''' <summary>
    ''' Throws on a duplicate GetListKey via Hashtable.Add.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        GetHashTable = New Hashtable
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            Dim obj As clsGXReportColumnSettings = MapToObject(rdr)
            GetHashTable.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        GetArrayList = New ArrayList
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            Dim obj As clsGXReportColumnSettings = MapToObject(rdr)
            GetArrayList.Add(obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXReportColumnSettings)
        GetList = New List(Of clsGXReportColumnSettings)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            GetList.Add(MapToObject(rdr))
        Loop
        rdr.Close()
    End Function

    ''' <summary>
    ''' Limited to intRows rows through the TOP(n) overload of GetSelectString.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXReportColumnSettings)
        GetTopList = New List(Of clsGXReportColumnSettings)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            GetTopList.Add(MapToObject(rdr))
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetListAll() As List(Of clsGXReportColumnSettings)
        Return GetList("", "")
    End Function

    ''' <summary>
    ''' Keyed by GetListKey, not by ColumnName. GetSettingsForReportType re-keys the result.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXReportColumnSettings)
        GetDictionary = New Dictionary(Of String, clsGXReportColumnSettings)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            Dim obj As clsGXReportColumnSettings = MapToObject(rdr)
            GetDictionary.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXReportColumnSettings)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' An empty ID returns Nothing at once, with no query. Otherwise, the last matching row read is
    ''' returned, or Nothing if none.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strReportColumnSettingID As String) As clsGXReportColumnSettings
        GetByKey = Nothing
        Dim rdr As clsDbReader
        Dim strSelect As String = String.Empty
        If strReportColumnSettingID = String.Empty Then Return Nothing
        rdr = GetDataReader("[ReportColumnSettingID] = " & utlData.DbString(strReportColumnSettingID), "")
        Do While rdr.Read()
            GetByKey = MapToObject(rdr)
        Loop
        rdr.Close()
    End Function

    ''' <summary>
    ''' Unlike GetByKey, it does not check for an empty value first, so an empty RowID still runs
    ''' the query.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXReportColumnSettings
        Dim rdr As clsDbReader
        GetByRowID = Nothing
        Dim strSelect As String = String.Empty
        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
        Do While rdr.Read()
            GetByRowID = MapToObject(rdr)
        Loop
        rdr.Close()
    End Function

    Private Shared Function DeleteByKey(ByVal strReportColumnSettingID As String) As Integer
        Dim strDelete As String
        strDelete = "DELETE FROM [ReportColumnSettings] WHERE "
        strDelete &= "[ReportColumnSettingID] = " & utlData.DbString(strReportColumnSettingID)
        Return Connection.Execute(strDelete)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXReportColumnSettings) As Integer
        Return DeleteByKey(obj.ReportColumnSettingID)
    End Function

    ''' <summary>
    ''' Loads the rows first and then deletes each one by ReportColumnSettingID, so the number of
    ''' DELETE statements equals the number of rows the filter returned.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        For Each obj In GetList(strWhere, "")
            DeleteWhere += Delete(obj)
        Next
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' Stored and default settings are never mixed. If any row exists for the type, only stored
    ''' rows are returned, even when some of the type's columns have none.
    ''' </summary>
    Public Shared Function GetSettingsForReportType(ByVal intReportType As utlReport.genmReportType) As Dictionary(Of String, clsGXReportColumnSettings)
        'Returns report column settings for the given report type. If there are no stored settings for the report type, the default settings will be returned.
        Dim dic As New Dictionary(Of String, clsGXReportColumnSettings)
        ' The filter is raw SQL text, and the enum value is formatted through utlData.DbString.
        Dim existingSettings = GetDictionary("ReportType = " & utlData.DbString(intReportType), String.Empty)
        If existingSettings.Count > 0 Then
            For Each objColumnSetting In existingSettings.Values
                ' Assigning through the indexer rather than Add means two stored rows with the
                ' same ColumnName do not throw. The later one in the loop replaces the earlier.
                dic(objColumnSetting.ColumnName) = objColumnSetting
            Next
            Return dic
        Else
            ' The defaults are built in memory and not saved by this call.
            Return GetDefaultForReportType(intReportType)
        End If
    End Function

    ''' <summary>
    ''' Removes every stored row for the type, row by row through DeleteWhere. After that,
    ''' GetSettingsForReportType returns the defaults again.
    ''' </summary>
    Public Shared Function DeleteSettingsForReportType(ByVal intReportType As utlReport.genmReportType) As Integer
        Return DeleteWhere("ReportType = " & utlData.DbString(intReportType))
    End Function

    ''' <summary>
    ''' Only the capital-asset report type has defaults. Any other type falls through the Select
    ''' Case and gets an empty dictionary.
    ''' </summary>
    Private Shared Function GetDefaultForReportType(ByVal intReportType As utlReport.genmReportType) As Dictionary(Of String, clsGXReportColumnSettings)
        'Returns a dictionary of the default column settings for the given report type. The dictionary is keyed on ColumnName.
        Dim dic As New Dictionary(Of String, clsGXReportColumnSettings)
        Select Case intReportType
            Case utlReport.genmReportType.intCapitalAsset
                ' The typed data table is created only to list its column names and is disposed
                ' when the Using block ends.
                Using dtCaa As New dsReports.dtCapitalAssetDataTable
                    For Each objColumn As DataColumn In dtCaa.Columns
                        Select Case objColumn.ColumnName
                            ' These nine columns start hidden. Any other column of the
                            ' capital-asset table starts visible. Every default uses VisibleIndex
                            ' 0, and only ColumnName, IsVisible and VisibleIndex are set.
                            Case dtCaa.AdjustedCostColumn.ColumnName, dtCaa.SaleAmountColumn.ColumnName, dtCaa.SaleDateColumn.ColumnName, _
                                 dtCaa.GainOrLossColumn.ColumnName, dtCaa.InPossessionColumn.ColumnName, dtCaa.PersonalPortionColumn.ColumnName, _
                                 dtCaa.PurchaseAuditNumberColumn.ColumnName, dtCaa.SaleAuditNumberColumn.ColumnName, dtCaa.TagColumn.ColumnName
                                dic(objColumn.ColumnName) = _
                                    New clsGXReportColumnSettings With {.ColumnName = objColumn.ColumnName, .IsVisible = False, .VisibleIndex = 0}
                            Case Else
                                dic(objColumn.ColumnName) = _
                                    New clsGXReportColumnSettings With {.ColumnName = objColumn.ColumnName, .IsVisible = True, .VisibleIndex = 0}
                        End Select
                    Next
                End Using
        End Select
        Return dic
    End Function

End Class

''' <summary>
''' Works on ReportFilterAccounts rows, which link a report filter number to an AccountID. The key
''' is the pair ReportFilter plus AccountID, with RowID as a separate GUID.
''' </summary>
Friend Class prvGXReportFilterAccounts

    ''' <summary>
    ''' There is no Update method in this class. An existing row is changed by deleting and
    ''' inserting again.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXReportFilterAccounts) As Integer
        ' A GUID is generated for RowID only when it is empty. The key columns must already be set
        ' by the caller.
        If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid()
        Dim strSql As String
        strSql = "INSERT INTO [ReportFilterAccounts] ("
        strSql = strSql & "[RowID],"
        strSql = strSql & "[ReportFilter],"
        strSql = strSql & "[AccountID]) VALUES ("
        strSql = strSql & utlData.DbString(obj.RowID) & ","
        strSql = strSql & utlData.DbString(obj.ReportFilter) & ","
        ' AccountID is formatted with DbStringFK, as it is in the AccountID lookups below.
        strSql = strSql & utlData.DbStringFK(obj.AccountID) & ");"
        Return Connection.Execute(strSql)
    End Function

    ''' <summary>
    ''' Turns the base SELECT into a TOP(n) query by replacing its leading seven-character "SELECT
    ''' ".
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSelect As String
        strSelect = GetSelectString(strWhere, strOrderBy)
        strSelect = "SELECT TOP(" & UTLDATA.DbString(intRows) & ") " & strSelect.Substring(7)
        Return strSelect
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSelect As String
        strSelect = "SELECT "
        ' MapToObject reads these three columns by ordinals 0, 1 and 2.
        strSelect &= "[RowID], [ReportFilter], [AccountID] "
        strSelect &= "FROM [ReportFilterAccounts]"
        If Len(strWhere) > 0 Then strSelect &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSelect &= " ORDER BY " & strOrderBy
        Return strSelect
    End Function

    ''' <summary>
    ''' Checks the composite key through Count. It is True when at least one row has this filter and
    ''' account.
    ''' </summary>
    Public Shared Function Exists(ByVal intReportFilter As Integer, ByVal strAccountID As String) As Boolean
        Dim strSelect As String = String.Empty
        Return Count("[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND " & _
                     "[AccountID] = " & utlData.DbString(strAccountID)) > 0
    End Function

    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        Return Connection.Count("[ReportFilterAccounts]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return Connection.Count("[ReportFilterAccounts]", strWhere)
    End Function

    ''' <summary>
    ''' Both key columns are joined with AND, so Delete removes only the one pairing and not every
    ''' row for the account or the filter.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXReportFilterAccounts) As String
        GetPkWhereClause = " WHERE "
        GetPkWhereClause &= "[ReportFilter] = " & utlData.DbString(obj.ReportFilter) & " AND "
        GetPkWhereClause &= "[AccountID] = " & utlData.DbString(obj.AccountID)
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        GetDataSet = Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Fills RowID, ReportFilter and AccountID from the current reader row.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXReportFilterAccounts
        Dim obj As New clsGXReportFilterAccounts
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.ReportFilter, 1)
            rdr.MapValue(.AccountID, 2)
        End With
        Return obj
    End Function

    ''' <summary>
    ''' A duplicate GetListKey makes Hashtable.Add throw partway through the loop.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        GetHashTable = New Hashtable
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            Dim obj As clsGXReportFilterAccounts = MapToObject(rdr)
            GetHashTable.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        GetArrayList = New ArrayList
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            Dim obj As clsGXReportFilterAccounts = MapToObject(rdr)
            GetArrayList.Add(obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXReportFilterAccounts)
        GetList = New List(Of clsGXReportFilterAccounts)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            GetList.Add(MapToObject(rdr))
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXReportFilterAccounts)
        GetTopList = New List(Of clsGXReportFilterAccounts)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            GetTopList.Add(MapToObject(rdr))
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetListAll() As List(Of clsGXReportFilterAccounts)
        Return GetList("", "")
    End Function

    ''' <summary>
    ''' Dictionary.Add throws if two rows share a GetListKey.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXReportFilterAccounts)
        GetDictionary = New Dictionary(Of String, clsGXReportFilterAccounts)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            Dim obj As clsGXReportFilterAccounts = MapToObject(rdr)
            GetDictionary.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXReportFilterAccounts)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' An empty AccountID returns Nothing without querying. Otherwise, the last matching row wins,
    ''' or Nothing if none match.
    ''' </summary>
    Public Shared Function GetByKey(ByVal intReportFilter As Integer, ByVal strAccountID As String) As clsGXReportFilterAccounts
        GetByKey = Nothing
        Dim rdr As clsDbReader
        Dim strSelect As String = String.Empty
        If strAccountID = String.Empty Then Return Nothing
        rdr = GetDataReader("[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND " & _
                        "[AccountID] = " & utlData.DbString(strAccountID), "")
        Do While rdr.Read()
            GetByKey = MapToObject(rdr)
        Loop
        rdr.Close()
    End Function

    ''' <summary>
    ''' Looks up by the RowID GUID instead of the composite key. No empty-value check is made.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXReportFilterAccounts
        Dim rdr As clsDbReader
        GetByRowID = Nothing
        Dim strSelect As String = String.Empty
        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
        Do While rdr.Read()
            GetByRowID = MapToObject(rdr)
        Loop
        rdr.Close()
    End Function

    Private Shared Function DeleteByKey(ByVal intReportFilter As Integer, ByVal strAccountID As String) As Integer
        Dim strDelete As String
        strDelete = "DELETE FROM [ReportFilterAccounts] WHERE "
        strDelete &= "[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND "
        strDelete &= "[AccountID] = " & utlData.DbString(strAccountID)
        Return Connection.Execute(strDelete)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXReportFilterAccounts) As Integer
        Return DeleteByKey(obj.ReportFilter, obj.AccountID)
    End Function

    ''' <summary>
    ''' Collects the matching rows and deletes each by its composite key. It returns the sum of the
    ''' results of each Delete call, which is 0 when nothing matches.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        For Each obj In GetList(strWhere, "")
            DeleteWhere += Delete(obj)
        Next
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' Counts the filter rows that reference this account, across all filters.
    ''' </summary>
    Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
        Return Connection.Count("[ReportFilterAccounts]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function

    Public Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXReportFilterAccounts)
        Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function

    Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXReportFilterAccounts)
        Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function

    ''' <summary>
    ''' Removes the account from every filter through DeleteWhere, one DELETE per row found.
    ''' </summary>
    Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
        Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function

    ''' <summary>
    ''' The enum is concatenated straight into the filter text, so its numeric value becomes the
    ''' ReportFilter comparison. Rows are ordered by AccountID, so the returned list follows the
    ''' database's ordering of account IDs.
    ''' </summary>
    Public Shared Function GetAccountNumberListByFilterId(ByVal intListId As mgrGXStatic.genmAccountListType) As List(Of String)
        'Returns a list of account numbers for the specified filter.
        Dim lst As New List(Of String)
        For Each obj In GetList("ReportFilter = " & intListId, "AccountID")
            lst.Add(obj.AccountID)
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Uses the same numeric enum filter as GetAccountNumberListByFilterId, then deletes the
    ''' matching rows one at a time through DeleteWhere.
    ''' </summary>
    Public Shared Function DeleteByFilter(ByVal intFilterId As mgrGXStatic.genmAccountListType) As Integer
        Return DeleteWhere("ReportFilter = " & intFilterId)
    End Function

End Class
