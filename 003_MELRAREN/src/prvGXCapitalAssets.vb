' Reads and writes rows of the CapitalAssets table for clsGXCapitalAssets objects, building each
' SQL statement as a string and handing it to glbConnections.Connection to run. The
' object-returning reads all go through GetSelectString, whose fixed column order MapToObject
' relies on by ordinal. The list, dictionary, hashtable and single-row getters each loop a
' clsDbReader from GetDataReader through MapToObject and then close it. Insert, Update and Delete
' each write a sync log entry keyed by RowID after their SQL runs, and the bulk deletes call
' Delete one row at a time so that every removed row gets its own entry. A second group of queries
' decides from TransactionDetails rows whether an asset is free to sell: GetState answers for one
' asset, and GetAvailableSql gives the matching test as a WHERE fragment for whole-table queries.
Option Explicit On
Option Strict On

''' <summary>
''' Has only Shared members and no fields, so it keeps no state of its own between calls beyond what
''' is in the database and glbConnections.
''' </summary>
Friend Class prvGXCapitalAssets


    ' ======================================================================================================================================================================
    ' INSERT
    ' ======================================================================================================================================================================
    Public Shared Function Insert(ByRef obj As MELRAREN.clsGXCapitalAssets) As Integer

        ' Unique ID
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

        ' Auto ID
        If obj.CapitalAssetID = String.Empty Then obj.CapitalAssetID = glbConnections.Connection.GetGuid()

        ' The column list and the value list below are matched only by position, so adding,
        ' removing or moving a column means changing both lists the same way.
        Dim strSql As String
        strSql = "INSERT INTO [CapitalAssets] ("
        strSql &= "[RowID],"
        strSql &= "[CapitalAssetID],"
        strSql &= "[CCAScheduleID],"
        strSql &= "[Description],"
        strSql &= "[SerialNumber],"
        strSql &= "[PurchaseDate],"
        strSql &= "[OriginalCost],"
        strSql &= "[AdjustedCost],"
        strSql &= "[GSTPaid],"
        strSql &= "[ScreenPSTAmount],"
        strSql &= "[PSTPaid],"
        strSql &= "[AssetLife],"
        strSql &= "[SalvageValue],"
        strSql &= "[ManagementDepreciationRate],"
        strSql &= "[NetBookValue],"
        strSql &= "[BusinessPercent],"
        strSql &= "[PersonalDrawingAccountID],"
        strSql &= "[Tag],"
        strSql &= "[Notes],"
        strSql &= "[UseAcceleratedInvestmentIncentive],"
        strSql &= "[UseDesignatedImmediateExpensingProperties]) VALUES ("
        ' RowID and CapitalAssetID go through DbString, while the two foreign key columns,
        ' CCAScheduleID and PersonalDrawingAccountID, go through DbStringFK; Update and the
        ' foreign key lookups further down use the same split.
        strSql &= utlData.DbString(obj.RowID) & ","
        strSql &= utlData.DbString(obj.CapitalAssetID) & ","
        strSql &= utlData.DbStringFK(obj.CCAScheduleID) & ","
        strSql &= utlData.DbString(obj.Description) & ","
        strSql &= utlData.DbString(obj.SerialNumber) & ","
        strSql &= utlData.DbString(obj.PurchaseDate) & ","
        strSql &= utlData.DbString(obj.OriginalCost) & ","
        strSql &= utlData.DbString(obj.AdjustedCost) & ","
        strSql &= utlData.DbString(obj.GSTPaid) & ","
        strSql &= utlData.DbString(obj.ScreenPSTAmount) & ","
        strSql &= utlData.DbString(obj.PSTPaid) & ","
        strSql &= utlData.DbString(obj.AssetLife) & ","
        strSql &= utlData.DbString(obj.SalvageValue) & ","
        strSql &= utlData.DbString(obj.ManagementDepreciationRate) & ","
        strSql &= utlData.DbString(obj.NetBookValue) & ","
        strSql &= utlData.DbString(obj.BusinessPercent) & ","
        strSql &= utlData.DbStringFK(obj.PersonalDrawingAccountID) & ","
        strSql &= utlData.DbString(obj.Tag) & ","
        strSql &= utlData.DbString(obj.Notes) & ","
        strSql &= utlData.DbString(obj.UseAcceleratedInvestmentIncentive) & ","
        strSql &= utlData.DbString(obj.UseDesignatedImmediateExpensingProperties) & ");"

        ' Execute's result is returned unchanged, and the sync log entry below is written whatever
        ' that result is, zero included.
        Insert = glbConnections.Connection.Execute(strSql)

        ' The entry is keyed by RowID, not CapitalAssetID, which is why a missing RowID is
        ' generated before the SQL is built.
        Call mgrGXSynchronizationLog.Log(MELRAREN.mgrGXStatic.genmSyncTransactionType.Insert, MELRAREN.mgrDbCommon.genmTable.CapitalAssets, obj.RowID)

    End Function


    ' ======================================================================================================================================================================
    ' UPDATE
    ' ======================================================================================================================================================================
    Public Shared Function Update(ByRef obj As MELRAREN.clsGXCapitalAssets) As Integer

        ' Neither RowID nor CapitalAssetID is in the SET list: CapitalAssetID picks the row
        ' through GetPkWhereClause and RowID is only read for the log entry, so changing either on
        ' obj does not change the stored IDs.
        Dim strSql As String

        strSql = "UPDATE [CapitalAssets] SET "
        strSql &= "[CCAScheduleID] = " & utlData.DbStringFK(obj.CCAScheduleID) & ","
        strSql &= "[Description] = " & utlData.DbString(obj.Description) & ","
        strSql &= "[SerialNumber] = " & utlData.DbString(obj.SerialNumber) & ","
        strSql &= "[PurchaseDate] = " & utlData.DbString(obj.PurchaseDate) & ","
        strSql &= "[OriginalCost] = " & utlData.DbString(obj.OriginalCost) & ","
        strSql &= "[AdjustedCost] = " & utlData.DbString(obj.AdjustedCost) & ","
        strSql &= "[GSTPaid] = " & utlData.DbString(obj.GSTPaid) & ","
        strSql &= "[ScreenPSTAmount] = " & utlData.DbString(obj.ScreenPSTAmount) & ","
        strSql &= "[PSTPaid] = " & utlData.DbString(obj.PSTPaid) & ","
        strSql &= "[AssetLife] = " & utlData.DbString(obj.AssetLife) & ","
        strSql &= "[SalvageValue] = " & utlData.DbString(obj.SalvageValue) & ","
        strSql &= "[ManagementDepreciationRate] = " & utlData.DbString(obj.ManagementDepreciationRate) & ","
        strSql &= "[NetBookValue] = " & utlData.DbString(obj.NetBookValue) & ","
        strSql &= "[BusinessPercent] = " & utlData.DbString(obj.BusinessPercent) & ","
        strSql &= "[PersonalDrawingAccountID] = " & utlData.DbStringFK(obj.PersonalDrawingAccountID) & ","
        strSql &= "[Tag] = " & utlData.DbString(obj.Tag) & ","
        strSql &= "[Notes] = " & utlData.DbString(obj.Notes) & ","
        strSql &= "[UseAcceleratedInvestmentIncentive] = " & utlData.DbString(obj.UseAcceleratedInvestmentIncentive) & ","
        strSql &= "[UseDesignatedImmediateExpensingProperties] = " & utlData.DbString(obj.UseDesignatedImmediateExpensingProperties)

        ' Follows the last SET item, which has no trailing comma; GetPkWhereClause supplies its
        ' own leading space and WHERE keyword.
        strSql &= GetPkWhereClause(obj)

        ' UpdateUniqueTag treats a return of 0 from here as a failed update.
        Update = glbConnections.Connection.Execute(strSql)

        Call mgrGXSynchronizationLog.Log(MELRAREN.mgrGXStatic.genmSyncTransactionType.Update, MELRAREN.mgrDbCommon.genmTable.CapitalAssets, obj.RowID)

    End Function

    ' ======================================================================================================================================================================
    ' SELECT
    ' ======================================================================================================================================================================
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        ' Reuses the two-argument overload so the column list and clauses live in one place, then
        ' swaps in a TOP limit.
        Dim strSql As String
        strSql = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops the seven characters of "SELECT " at the start, so "SELECT [RowID],
        ' ..." with intRows 5 becomes "SELECT TOP(5) [RowID], ...". This depends on the other
        ' overload beginning with exactly that text.
        strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7) ' Remove leading select keyword

        Return strSql

    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSql As String

        strSql = "SELECT "
        ' MapToObject reads these columns by ordinal 0 to 20, so this order has to stay in step
        ' with it.
        strSql &= "[RowID], [CapitalAssetID], [CCAScheduleID], [Description], [SerialNumber], [PurchaseDate], [OriginalCost], [AdjustedCost], [GSTPaid], [ScreenPSTAmount], [PSTPaid], [AssetLife], [SalvageValue], [ManagementDepreciationRate], [NetBookValue], [BusinessPercent], [PersonalDrawingAccountID], [Tag], [Notes], [UseAcceleratedInvestmentIncentive], [UseDesignatedImmediateExpensingProperties] "
        strSql &= "FROM [CapitalAssets]"

        ' strWhere and strOrderBy are inserted as SQL text without their keywords; an empty string
        ' drops that clause, which is how GetListAll, GetDictionaryAll and DeleteAll select
        ' without a filter.
        If Len(strWhere) > 0 Then strSql &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSql &= " ORDER BY " & strOrderBy

        GetSelectString = strSql

    End Function

    ' ======================================================================================================================================================================
    ' COUNT 
    ' ======================================================================================================================================================================
    Public Shared Function Exists(ByVal strCapitalAssetID As String) As Boolean
        Dim strWhere As String
        strWhere = String.Empty
        strWhere = "[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID)

        ' Goes through Count, so any number of matching rows above zero gives True.
        Exists = Count(strWhere) > 0

    End Function

    Public Shared Function ExistsByRowID(strRowID As String) As Boolean

        ' Unlike Exists, this needs exactly one match, so two rows sharing a RowID would give
        ' False.
        ExistsByRowID = glbConnections.Connection.Count("[CapitalAssets]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1

    End Function

    Public Shared Function Count(strWhere As String) As Integer

        ' strWhere is a condition without the WHERE keyword, in the same form every filter in this
        ' class is built.
        Count = glbConnections.Connection.Count("[CapitalAssets]", strWhere)

    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As MELRAREN.clsGXCapitalAssets) As String
        ' CapitalAssetID is the only key used by Update, and GetByKey and DeleteByKey select on
        ' the same column.
        GetPkWhereClause = " WHERE " &
            "[CapitalAssetID] = " & utlData.DbString(obj.CapitalAssetID)
    End Function

    ' ======================================================================================================================================================================
    ' GETDATAREADER
    ' ======================================================================================================================================================================
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As MELRAREN.clsDbReader
        ' The caller owns the returned reader and has to close it; every caller in this class
        ' closes it after its Read loop.
        GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As MELRAREN.clsDbReader
        ' Goes through the TOP form of the select; GetTopList is its caller in this class.
        GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    ' ======================================================================================================================================================================
    ' GETDATASET
    ' ======================================================================================================================================================================
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Dim strSql As String
        strSql = GetSelectString(strWhere, strOrderBy)
        ' Uses the same select as the readers but fills a DataSet, so there is no MapToObject step
        ' and no reader to close here.
        Return glbConnections.Connection.GetDataset(strSql)
    End Function


    ' ======================================================================================================================================================================
    '  Map To Object
    ' ======================================================================================================================================================================
    Public Shared Function MapToObject(ByRef rdr As MELRAREN.clsDbReader) As MELRAREN.clsGXCapitalAssets

        Dim obj As MELRAREN.clsGXCapitalAssets
        obj = New MELRAREN.clsGXCapitalAssets

        ' Ordinals 0 to 20 follow the column order in GetSelectString. The caller must already
        ' have moved the reader onto a row with Read.
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.CapitalAssetID, 1)
        rdr.MapValue(obj.CCAScheduleID, 2)
        rdr.MapValue(obj.Description, 3)
        rdr.MapValue(obj.SerialNumber, 4)
        rdr.MapValue(obj.PurchaseDate, 5)
        rdr.MapValue(obj.OriginalCost, 6)
        rdr.MapValue(obj.AdjustedCost, 7)
        rdr.MapValue(obj.GSTPaid, 8)
        rdr.MapValue(obj.ScreenPSTAmount, 9)
        rdr.MapValue(obj.PSTPaid, 10)
        rdr.MapValue(obj.AssetLife, 11)
        rdr.MapValue(obj.SalvageValue, 12)
        rdr.MapValue(obj.ManagementDepreciationRate, 13)
        rdr.MapValue(obj.NetBookValue, 14)
        rdr.MapValue(obj.BusinessPercent, 15)
        rdr.MapValue(obj.PersonalDrawingAccountID, 16)
        rdr.MapValue(obj.Tag, 17)
        rdr.MapValue(obj.Notes, 18)
        rdr.MapValue(obj.UseAcceleratedInvestmentIncentive, 19)
        rdr.MapValue(obj.UseDesignatedImmediateExpensingProperties, 20)

        Return obj

    End Function


    ' ======================================================================================================================================================================
    ' TO HASHTABLE
    ' ======================================================================================================================================================================
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim objList As Hashtable
        Dim objItem As MELRAREN.clsGXCapitalAssets
        Dim rdrData As clsDbReader

        ' Each object is keyed by its GetListKey value; Hashtable.Add throws ArgumentException if
        ' two rows give the same key.
        objList = New Hashtable
        rdrData = GetDataReader(strWhere, strOrderBy)

        Do While rdrData.Read()
            objItem = MapToObject(rdrData)
            objList.Add(objItem.GetListKey(), objItem)
        Loop

        rdrData.Close()

        Return objList
    End Function

    ' ======================================================================================================================================================================
    ' TO ARRAYLIST
    ' ======================================================================================================================================================================
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.ArrayList

        ' Create the collection
        Dim objList As New System.Collections.ArrayList
        Dim objItem As MELRAREN.clsGXCapitalAssets
        Dim rdrData As clsDbReader

        ' Populate the collection
        rdrData = GetDataReader(strWhere, strOrderBy)
        ' Items are added in the order the reader returns them, so strOrderBy alone decides the
        ' list order.
        Do While rdrData.Read()
            objItem = MapToObject(rdrData)
            objList.Add(objItem)
        Loop

        ' Clean up
        rdrData.Close()
        Return objList

    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)

        ' Create the collection
        Dim objList As System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)
        objList = New System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)

        ' Populate the collection
        Dim rdrData As MELRAREN.clsDbReader

        ' Same loop as GetArrayList but typed; the foreign key, tag, delete and availability
        ' lookups in this class call this method.
        rdrData = GetDataReader(strWhere, strOrderBy)

        Do While rdrData.Read()
            Call objList.Add(prvGXCapitalAssets.MapToObject(rdrData))
        Loop

        ' Clean up
        rdrData.Close()

        GetList = objList

    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)

        ' Create the collection
        Dim objList As System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)
        objList = New System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)

        ' Populate the collection
        Dim rdrData As MELRAREN.clsDbReader

        ' TOP is applied after the ORDER BY, so strOrderBy decides which intRows rows are kept,
        ' not only how they are sorted.
        rdrData = GetDataReader(strWhere, strOrderBy, intRows)

        Do While rdrData.Read()
            Call objList.Add(prvGXCapitalAssets.MapToObject(rdrData))
        Loop

        ' Clean up
        rdrData.Close()

        GetTopList = objList

    End Function


    ' ======================================================================================================================================================================
    ' GET ALL
    ' ======================================================================================================================================================================
    Public Shared Function GetListAll() As System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)

        ' An empty filter with Description ordering, the same pair GetDictionaryAll uses.
        Return GetList("", "[Description]")

    End Function

    ' ======================================================================================================================================================================
    ' To Dictionary 
    ' ======================================================================================================================================================================
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, MELRAREN.clsGXCapitalAssets)

        ' Create the collection
        Dim objItem As MELRAREN.clsGXCapitalAssets
        Dim objList As New System.Collections.Generic.Dictionary(Of String, MELRAREN.clsGXCapitalAssets)

        ' Populate the collection
        Dim rdrData As MELRAREN.clsDbReader

        rdrData = GetDataReader(strWhere, strOrderBy)

        Do While rdrData.Read()
            objItem = MapToObject(rdrData)
            ' Dictionary.Add throws ArgumentException on a repeated GetListKey value, so keys have
            ' to be unique across the selected rows.
            objList.Add(objItem.GetListKey(), objItem)
        Loop

        ' Clean up
        rdrData.Close()

        Return objList
    End Function

    ' ======================================================================================================================================================================
    ' GET DICTIONARY ALL
    ' ======================================================================================================================================================================
    Public Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, MELRAREN.clsGXCapitalAssets)
        Return GetDictionary("", "[Description]")
    End Function

    ' ======================================================================================================================================================================
    ' COUNT ALL
    ' ======================================================================================================================================================================
    Public Shared Function CountAll() As Integer
        ' Passes an empty condition to Count, the same form GetListAll passes to its select.
        Return Count("")
    End Function

    ' ======================================================================================================================================================================
    ' GET BY PRIMARY KEY
    ' ======================================================================================================================================================================
    Public Shared Function GetByKey(ByVal strCapitalAssetID As String) As MELRAREN.clsGXCapitalAssets

        Dim objItem As MELRAREN.clsGXCapitalAssets
        Dim rdrData As clsDbReader
        objItem = Nothing
        Dim strWhere As String

        strWhere = String.Empty
        ' An empty ID returns Nothing without a database call.
        If strCapitalAssetID = String.Empty Then
            GetByKey = Nothing
            Exit Function
        Else
            rdrData = GetDataReader("[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID), "")
            ' If several rows match, the loop keeps the last one read; with no match objItem stays
            ' Nothing and that is what is returned.
            Do While rdrData.Read()
                objItem = MapToObject(rdrData)
            Loop

            rdrData.Close()

            GetByKey = objItem
        End If
    End Function

    ' ======================================================================================================================================================================
    ' Unique ID
    ' ======================================================================================================================================================================
    Public Shared Function GetByRowID(ByVal strRowID As String) As MELRAREN.clsGXCapitalAssets

        Dim objItem As MELRAREN.clsGXCapitalAssets
        Dim rdrData As clsDbReader
        objItem = Nothing
        Dim strWhere As String

        strWhere = String.Empty
        ' Unlike GetByKey there is no empty-ID check, so an empty strRowID is queried like any
        ' other value; no match returns Nothing.
        rdrData = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
        Do While rdrData.Read()
            objItem = MapToObject(rdrData)
        Loop

        rdrData.Close()

        GetByRowID = objItem

    End Function

    ' ======================================================================================================================================================================
    ' DELETE BY PRIMARY KEY
    ' ======================================================================================================================================================================
    Private Shared Function DeleteByKey(ByVal strCapitalAssetID As String) As Integer
        Dim strSql As String
        strSql = "DELETE FROM [CapitalAssets] WHERE "
        strSql &= "[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID)
        ' Private, so callers go through Delete, which adds the sync log entry this method does
        ' not write.
        Return glbConnections.Connection.Execute(strSql)
    End Function

    ' ======================================================================================================================================================================
    ' DELETE
    ' ======================================================================================================================================================================
    Public Shared Function Delete(ByRef obj As MELRAREN.clsGXCapitalAssets) As Integer

        ' Only CapitalAssetID decides which row is deleted, while RowID from the same object is
        ' what gets logged, so both values have to belong to the same row for the log to match.
        Delete = DeleteByKey(obj.CapitalAssetID)

        Call mgrGXSynchronizationLog.Log(MELRAREN.mgrGXStatic.genmSyncTransactionType.Delete, MELRAREN.mgrDbCommon.genmTable.CapitalAssets, obj.RowID)

    End Function

    Public Shared Function DeleteWhere(strWhere As String) As Integer
        Dim intCount As Integer

        ' The whole list is read before any delete runs, and each row goes through Delete so it is
        ' logged under its own RowID. The return is the sum of Delete's results, for example three
        ' matched rows each returning 1 give 3.
        For Each obj As MELRAREN.clsGXCapitalAssets In GetList(strWhere, "")
            intCount = intCount + Delete(obj)
        Next

        Return intCount
    End Function

    Public Shared Function DeleteAll() As Integer
        ' An empty filter, so every row GetList returns is deleted and logged one at a time rather
        ' than in a single DELETE.
        Return DeleteWhere("")
    End Function


    ' ======================================================================================================================================================================
    ' unique list of tags
    ' ======================================================================================================================================================================
    Public Shared Function GetUniqueTagsAsListItems() As System.Collections.Generic.List(Of GARDENIA.AEListItemString)

        ' The distinct Tag values come straight from the connection helper as list items, without
        ' loading any asset objects.
        Return glbConnections.Connection.GetUniqueAsListItems("[CapitalAssets]", "[Tag]")

    End Function

    Public Shared Function UpdateUniqueTag(strFrom As String, strTo As String) As Boolean

        ' Each asset whose Tag equals strFrom is given strTo and saved through Update, so each
        ' change is also written to the sync log.
        For Each obj As MELRAREN.clsGXCapitalAssets In GetList("[Tag] = " & utlData.DbString(strFrom), "")
            obj.Tag = strTo
            ' The loop stops at the first asset that fails validation or whose Update returns 0,
            ' returning False; assets saved earlier in the loop keep strTo, because nothing here
            ' puts their old tag back.
            If obj.IsValidForInsertUpdateGen() = False Then Return False
            If Update(obj) = 0 Then Return False
        Next

        Return True

    End Function

    ' ======================================================================================================================================================================
    ' FOREIGN KEY: CCAScheduleID
    ' ======================================================================================================================================================================
    Public Shared Function CountByCCAScheduleID(ByVal strCCAScheduleID As String) As Integer
        ' The foreign key filters in this group and the next use DbStringFK, the same helper used
        ' when these columns are written.
        CountByCCAScheduleID = glbConnections.Connection.Count("[CapitalAssets]", "[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID))
    End Function

    Public Shared Function GetListByCCAScheduleID(ByVal strCCAScheduleID As String) As System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)
        ' Ordered by Description; the dictionary form below passes no ordering because lookups go
        ' by key.
        GetListByCCAScheduleID = GetList("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID), "[Description]")
    End Function

    Public Shared Function GetDictionaryByCCAScheduleID(ByVal strCCAScheduleID As String) As System.Collections.Generic.Dictionary(Of String, MELRAREN.clsGXCapitalAssets)
        GetDictionaryByCCAScheduleID = GetDictionary("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID), "")
    End Function

    Public Shared Function DeleteByCCAScheduleID(ByVal strCCAScheduleID As String) As Integer
        ' Goes through DeleteWhere, so each asset on the schedule is deleted and logged separately
        ' and the result is the number of rows deleted.
        DeleteByCCAScheduleID = DeleteWhere("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID))
    End Function

    ' ======================================================================================================================================================================
    ' FOREIGN KEY: PersonalDrawingAccountID
    ' ======================================================================================================================================================================
    Public Shared Function CountByPersonalDrawingAccountID(ByVal strPersonalDrawingAccountID As String) As Integer
        CountByPersonalDrawingAccountID = glbConnections.Connection.Count("[CapitalAssets]", "[PersonalDrawingAccountID] = " & utlData.DbStringFK(strPersonalDrawingAccountID))
    End Function

    Public Shared Function GetListByPersonalDrawingAccountID(ByVal strPersonalDrawingAccountID As String) As System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)
        ' Same pattern as the CCAScheduleID group, filtering on PersonalDrawingAccountID instead.
        GetListByPersonalDrawingAccountID = GetList("[PersonalDrawingAccountID] = " & utlData.DbStringFK(strPersonalDrawingAccountID), "[Description]")
    End Function

    Public Shared Function GetDictionaryByPersonalDrawingAccountID(ByVal strPersonalDrawingAccountID As String) As System.Collections.Generic.Dictionary(Of String, MELRAREN.clsGXCapitalAssets)
        GetDictionaryByPersonalDrawingAccountID = GetDictionary("[PersonalDrawingAccountID] = " & utlData.DbStringFK(strPersonalDrawingAccountID), "")
    End Function

    Public Shared Function DeleteByPersonalDrawingAccountID(ByVal strPersonalDrawingAccountID As String) As Integer
        ' Row by row through DeleteWhere, so each asset tied to the account gets its own sync log
        ' entry.
        DeleteByPersonalDrawingAccountID = DeleteWhere("[PersonalDrawingAccountID] = " & utlData.DbStringFK(strPersonalDrawingAccountID))
    End Function

    Public Shared Function IsAvailableForSale(strCapitalAssetID As String, Optional strTransactionIDToExclude As String = "") As Boolean

        Dim state As mgrGXStatic.genmCapitalAssetState
        ' An asset counts as available when GetState gives Purchased or InPossession; Sold and
        ' Reversed both give False. strTransactionIDToExclude is passed through so that
        ' transaction's details do not count toward the state.
        state = GetState(strCapitalAssetID, strTransactionIDToExclude)
        Return state = MELRAREN.mgrGXStatic.genmCapitalAssetState.Purchased Or state = MELRAREN.mgrGXStatic.genmCapitalAssetState.InPossession

    End Function

    Public Shared Function GetState(strCapitalAssetID As String, Optional strTransactionIDToExclude As String = "") As mgrGXStatic.genmCapitalAssetState

        ' Return an enum representing the state of the capital asset.

        ' Sold - there is a non-reversed sale
        ' Purchased - There is a non-reversed purchase but no sale.
        ' Reversed - there is a reversed purchase, but not a sale or an unreversed purchase, there may or may not be a previous reversed sale
        ' In Possession - there is no activity, could have been reversed previously.

        Dim strSql As String
        Dim strWhere As String

        ' The text built up to the trailing AND becomes strWhere, and each of the three checks
        ' below appends one parenthesised condition to complete the COUNT(*) query.
        strSql = "SELECT "
        strSql &= "    COUNT(*) "
        strSql &= "FROM "
        strSql &= "    [TransactionDetails] "
        strSql &= "WHERE "
        strSql &= "    [TransactionDetails].[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID) & " AND "

        ' Excludes by TransactionID, so every detail of that transaction is ignored;
        ' GetAvailableSql excludes a single TransactionDetailID instead.
        If strTransactionIDToExclude <> String.Empty Then
            strSql &= " [TransactionDetails].[TransactionID] <> " & utlData.DbString(strTransactionIDToExclude) & " AND "
        End If

        strWhere = strSql

        strSql = strWhere
        strSql &= " ([TransactionDetails].[TransactionDetailIDBeingReversed] IS NULL AND [TransactionDetails].[TransactionDetailType] = " & utlData.DbString("F") & ") "
        ' The checks run in this order and the first hit wins. An F detail with no
        ' TransactionDetailIDBeingReversed gives Sold even if C details exist. For example, one C
        ' detail with that column empty and another with it set gives Purchased, because the
        ' second check matches before the third is tried.
        If glbConnections.Connection.GetItemInteger(strSql) > 0 Then Return MELRAREN.mgrGXStatic.genmCapitalAssetState.Sold

        strSql = strWhere
        strSql &= " ([TransactionDetails].[TransactionDetailIDBeingReversed] IS NULL AND [TransactionDetails].[TransactionDetailType] = " & utlData.DbString("C") & ") "
        If glbConnections.Connection.GetItemInteger(strSql) > 0 Then Return MELRAREN.mgrGXStatic.genmCapitalAssetState.Purchased

        strSql = strWhere
        strSql &= " ([TransactionDetails].[TransactionDetailIDBeingReversed] IS NOT NULL AND [TransactionDetails].[TransactionDetailType] = " & utlData.DbString("C") & ") "
        If glbConnections.Connection.GetItemInteger(strSql) > 0 Then Return MELRAREN.mgrGXStatic.genmCapitalAssetState.Reversed

        ' Reached when none of the three counts is above zero, including an asset with no
        ' TransactionDetails rows at all.
        Return MELRAREN.mgrGXStatic.genmCapitalAssetState.InPossession

    End Function

    Public Shared Function HasTransactionDetailTypes(strCapitalAssetID As String, ParamArray strTransactionDetailTypes() As String) As Boolean

        Dim strSql As String

        ' Returns before building the query because an empty list would produce IN (), which is
        ' not valid SQL.
        If strTransactionDetailTypes.Length = 0 Then
            Return False
        End If

        strSql = "SELECT "
        strSql &= "    COUNT(*) "
        strSql &= "FROM "
        strSql &= "    [Transactions], "
        strSql &= "    [TransactionDetails] "
        strSql &= "WHERE "
        ' Unlike GetState, reversal is judged at the transaction level: details whose Transactions
        ' row has TransactionIDBeingReversed set are left out, and the detail's own
        ' TransactionDetailIDBeingReversed is not checked.
        strSql &= "    [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND "
        strSql &= "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        strSql &= "    [TransactionDetails].[TransactionDetailType] IN (" & utlData.DbStringList(strTransactionDetailTypes) & ") AND "
        strSql &= "    [TransactionDetails].[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID)

        Return glbConnections.Connection.GetItemInteger(strSql) > 0

    End Function

    Private Shared Function GetAvailableSql(Optional strTranactionDetailIDToExlude As String = "") As String

        '  MUST HAVE BRACKETS AROUND THE OFF PART OF THE STRING !!!!

        Dim strTranactionDetailIDToExludeSql As String
        ' The exclusion text ends in AND and is placed right after each WHERE, so when it is empty
        ' each subquery simply starts with its first real condition.
        strTranactionDetailIDToExludeSql = String.Empty

        If strTranactionDetailIDToExlude <> String.Empty Then
            strTranactionDetailIDToExludeSql = " [TransactionDetailID] <> " & utlData.DbString(strTranactionDetailIDToExlude) & " AND "
        End If

        ' True when there is no F detail with TransactionDetailIDBeingReversed empty, and it is
        ' not the case that a C detail has that column set while no C detail has it empty. This is
        ' the same split GetState uses for Purchased or InPossession. The subqueries refer to
        ' [CapitalAssets].[CapitalAssetID], so the fragment only works inside a query over that
        ' table. Callers append AND conditions after it, and the outer NOT ( ... ) keeps the inner
        ' OR from taking those in.
        GetAvailableSql = "NOT ( "
        GetAvailableSql &= "    EXISTS (SELECT NULL FROM [TransactionDetails] "
        GetAvailableSql &= "        WHERE " & strTranactionDetailIDToExludeSql
        GetAvailableSql &= "            [TransactionDetailIDBeingReversed] IS NULL"
        GetAvailableSql &= "        AND [TransactionDetailType] = " & utlData.DbString("F")
        GetAvailableSql &= "        AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "
        GetAvailableSql &= "    OR ("
        GetAvailableSql &= "        EXISTS (SELECT NULL FROM [TransactionDetails] "
        GetAvailableSql &= "            WHERE " & strTranactionDetailIDToExludeSql
        GetAvailableSql &= "                [TransactionDetailIDBeingReversed] IS NOT NULL"
        GetAvailableSql &= "            AND [TransactionDetailType] = " & utlData.DbString("C")
        GetAvailableSql &= "            AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "
        GetAvailableSql &= "        AND "
        GetAvailableSql &= "        NOT EXISTS (SELECT NULL FROM [TransactionDetails] "
        GetAvailableSql &= "            WHERE " & strTranactionDetailIDToExludeSql
        GetAvailableSql &= "                [TransactionDetailIDBeingReversed] IS NULL"
        GetAvailableSql &= "            AND [TransactionDetailType] = " & utlData.DbString("C")
        GetAvailableSql &= "            AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "
        GetAvailableSql &= "    )"
        GetAvailableSql &= ") "

    End Function

    Private Shared Function GetAvailableSql(dtmAsAt As Date) As String

        ' Construct a sub query to retrieve all data that matches the date range
        '  MUST HAVE BRACKETS AROUND THE OFF PART OF THE STRING !!!!

        Dim strTranactionDetailIDToExludeSql As String
        strTranactionDetailIDToExludeSql = String.Empty

        ' Same test as the undated overload, but each subquery joins Transactions and counts only
        ' details whose transaction is dated on or before dtmAsAt. A sale dated after dtmAsAt
        ' therefore still leaves the asset available as at that date. This overload takes no
        ' exclusion ID.
        GetAvailableSql = "NOT ( "

        ' There is an unreversed disposal
        GetAvailableSql &= "    EXISTS (SELECT NULL FROM [Transactions], [TransactionDetails] "
        GetAvailableSql &= "        WHERE "
        GetAvailableSql &= "            [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] "
        GetAvailableSql &= "        AND [Transactions].[TransactionDate] <= " & utlData.DbString(dtmAsAt)
        GetAvailableSql &= "        AND [TransactionDetailIDBeingReversed] IS NULL"
        GetAvailableSql &= "        AND [TransactionDetailType] = " & utlData.DbString("F")
        GetAvailableSql &= "        AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "

        GetAvailableSql &= "    OR ("

        ' There is a reversed expenditure against the CCASchedule
        GetAvailableSql &= "        EXISTS (SELECT NULL FROM [Transactions], [TransactionDetails] "
        GetAvailableSql &= "            WHERE "
        GetAvailableSql &= "                [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] "
        GetAvailableSql &= "            AND [Transactions].[TransactionDate] <= " & utlData.DbString(dtmAsAt)
        GetAvailableSql &= "            AND [TransactionDetailIDBeingReversed] IS NOT NULL"
        GetAvailableSql &= "            AND [TransactionDetailType] = " & utlData.DbString("C")
        GetAvailableSql &= "            AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "

        ' No unreversed expenditures
        GetAvailableSql &= "        AND "
        GetAvailableSql &= "        NOT EXISTS (SELECT NULL FROM [Transactions], [TransactionDetails] "
        GetAvailableSql &= "            WHERE "
        GetAvailableSql &= "                [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] "
        GetAvailableSql &= "            AND [Transactions].[TransactionDate] <= " & utlData.DbString(dtmAsAt)
        GetAvailableSql &= "            AND [TransactionDetailIDBeingReversed] IS NULL"
        GetAvailableSql &= "            AND [TransactionDetailType] = " & utlData.DbString("C")
        GetAvailableSql &= "            AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "

        GetAvailableSql &= "    )"
        GetAvailableSql &= ") "


    End Function

    Public Shared Function GetFairMarketValues(dtmMaxDate As Date) As Dictionary(Of String, Decimal)

        Dim intYearMonth As Integer
        Dim strSql As String
        ' Packs year and month into one comparable number: month 11 of year 1 gives 111 and month
        ' 2 of year 2 gives 202, so any month of a later year compares greater.
        intYearMonth = dtmMaxDate.Year * 100 + dtmMaxDate.Month

        strSql = "SELECT "
        strSql &= "    CCASchedule.BookValueAccountID, "
        strSql &= "    SUM(CapitalAssetFairMarketValues.TotalValue) "
        strSql &= "FROM "
        strSql &= "    CCASchedule, "
        strSql &= "    CapitalAssets, "
        strSql &= "    CapitalAssetFairMarketValues, "
        ' TopValues finds, for each asset, the latest packed year-month at or before the cutoff
        ' that has a fair market value row. The join on TopDate then keeps only that row's
        ' TotalValue. With rows at 111 and 202 and a cutoff of 201, only the 111 row is summed.
        strSql &= "    (SELECT CapitalAssetID, MAX([Year] * 100 + [Month]) AS TopDate FROM CapitalAssetFairMarketValues WHERE ([Year] * 100 + [Month]) <= " & utlData.DbString(intYearMonth) & " GROUP BY CapitalAssetID) AS TopValues "
        strSql &= "WHERE "
        ' Assets reach the sum through their CCASchedule row, and totals are grouped by that
        ' schedule's BookValueAccountID.
        strSql &= "    CCASchedule.CCAScheduleID = CapitalAssets.CCAScheduleID AND "
        strSql &= "    CapitalAssetFairMarketValues.CapitalAssetID = CapitalAssets.CapitalAssetID AND "
        strSql &= "    CapitalAssetFairMarketValues.CapitalAssetID = TopValues.CapitalAssetID AND "
        strSql &= "    ([CapitalAssetFairMarketValues].[Year] * 100 + [CapitalAssetFairMarketValues].[Month]) = TopValues.TopDate AND "
        ' This uses the dated availability fragment, so only sales and reversals dated on or
        ' before dtmMaxDate leave an asset out.
        strSql &= "    (" & GetAvailableSql(dtmMaxDate) & ")"

        strSql &= "GROUP BY"
        strSql &= "    CCASchedule.BookValueAccountID"

        ' Returned as account ID to summed value. Because these are inner joins, an account with
        ' no available asset holding a value row at or before the cutoff does not appear.
        Return glbConnections.Connection.GetStringDecimalDictionary(strSql)

    End Function

    Public Shared Function GetAvailableForSale() As System.Collections.Generic.Dictionary(Of String, MELRAREN.clsGXCapitalAssets)

        ' Undated availability, so a sale or reversal counts whatever its transaction date, unlike
        ' GetFairMarketValues and GetAvailableForSaleIDList.
        Return GetDictionary(GetAvailableSql(), "[Description]")

    End Function

    Public Shared Function GetAvailableForSaleList() As System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)

        ' Same undated filter and Description ordering as GetAvailableForSale, returned as a list
        ' instead of a dictionary.
        Return GetList(GetAvailableSql(), "[Description]")

    End Function

    Public Shared Function GetAvailableForSaleIDList(dtmAsAt As Date) As System.Collections.Generic.List(Of String)
        Dim objList As New List(Of String)

        Dim strSql As String
        ' Uses the dated fragment and returns only IDs from a string list query, with no
        ' MapToObject step.
        strSql = "SELECT [CapitalAssetID] FROM [CapitalAssets] WHERE "
        strSql &= GetAvailableSql(dtmAsAt)

        Return glbConnections.Connection.GetStringList(strSql)

    End Function

    Public Shared Function GetAvailableForSaleByAccountID(strAccountID As String) As System.Collections.Generic.List(Of MELRAREN.clsGXCapitalAssets)

        ' The appended AND sits outside the NOT ( ... ) block, so it narrows the available assets
        ' to those on schedules whose BookValueAccountID equals strAccountID.
        Return GetList(GetAvailableSql() & " AND [CCAScheduleID] IN (SELECT [CCAScheduleID] FROM [CCASchedule] WHERE [BookValueAccountID] = " & utlData.DbString(strAccountID) & ")", "[Description]")

    End Function

    Public Shared Function GetPurchaseDate(strCapitalAssetId As String) As DateTime

        Dim strSql As String

        strSql = "SELECT "
        strSql &= "    [TransactionDate] "
        strSql &= "FROM "
        strSql &= "    [Transactions], "
        strSql &= "    [TransactionDetails] "
        strSql &= "WHERE "
        ' Only C details on transactions with TransactionIDBeingReversed empty are considered. How
        ' several matches, or none, are turned into one DateTime is up to GetItemDateTime.
        strSql &= "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        strSql &= "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
        strSql &= "    [TransactionDetails].[TransactionDetailType] = " & utlData.DbString("C") & " AND "
        strSql &= "    [TransactionDetails].[CapitalAssetID] = " & utlData.DbString(strCapitalAssetId)

        Return glbConnections.Connection.GetItemDateTime(strSql)

    End Function

    Public Shared Function GetPurchasesOrSalesByCCAScheduleID(strCCAScheduleID As String, blnPurchases As Boolean) As Decimal
        Dim strSql As String

        ' Each matching detail's ScreenAmount is scaled by its asset's BusinessPercent out of 100
        ' before summing; a ScreenAmount of 1000 on an asset at 60 adds 600. blnPurchases picks
        ' detail type C when True and F when False.
        strSql = "SELECT SUM(TD.ScreenAmount * (CA.BusinessPercent / 100))"
        strSql &= " FROM [TransactionDetails] TD"
        strSql &= " INNER JOIN [CapitalAssets] CA ON CA.[CapitalAssetID] = TD.[CapitalAssetID]"
        strSql &= " WHERE TD.[TransactionDetailType] = " & utlData.DbString(If(blnPurchases, "C", "F"))
        strSql &= " AND CA.[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID)

        Return glbConnections.Connection.GetItemDecimal(strSql)
    End Function

    Public Shared Function GetArrayListByCCAClass(strClassNumber As String) As System.Collections.Generic.List(Of clsGXCapitalAssets)

        ' Matches on the ClassNumber of the asset's schedule, not on a schedule ID, so assets on
        ' different schedules with the same class number come back together, ordered by
        ' Description.
        GetArrayListByCCAClass = GetList("CCAScheduleID in (select CCAScheduleID from CCASchedule Where ClassNumber = " & utlData.DbString(strClassNumber) & " ) ", "Description ASC")

    End Function

    Public Shared Function GetAvailableForSaleListByCCAClass(strClassNumber As String) As System.Collections.Generic.List(Of clsGXCapitalAssets)

        ' The same class filter, appended after the undated availability fragment so only assets
        ' still available are returned.
        Return GetList(GetAvailableSql() & " AND CCAScheduleID in (select CCAScheduleID from CCASchedule Where ClassNumber = " & utlData.DbString(strClassNumber) & " ) ", "Description ASC")

    End Function

End Class
