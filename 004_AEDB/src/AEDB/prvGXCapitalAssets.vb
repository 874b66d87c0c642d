' Reads and writes rows of the [CapitalAssets] table and answers questions about which assets are
' still available for sale. Each method builds SQL text by joining column names with values
' formatted by utlData, then runs it through the shared glbConnections.Connection. Reads all pass
' through GetSelectString and GetDataReader, and MapToObject turns each row into a
' clsGXCapitalAssets by column position. Writes and deletes locate a row by CapitalAssetID.
' Availability is worked out from [TransactionDetails] rows of type "C" (purchase, as
' GetPurchasesOrSalesByCCAScheduleID shows) and "F" (sale), counting only those whose reversal
' column is null.
Namespace AEDB
''' <summary>
''' All members are Shared and the class keeps no state of its own, so results depend only on the
''' arguments and on what the shared connection returns.
''' </summary>
Friend Class prvGXCapitalAssets


    ''' <summary>
    ''' Returns the row count reported by Execute; a caller can treat 0 as "nothing inserted", as
    ''' QuickInsert does.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXCapitalAssets) As Integer
        ' Empty keys are filled with new GUIDs before the SQL is built. Because obj is ByRef, the
        ' caller sees the generated RowID and CapitalAssetID after the call and can use them for
        ' later Update or Delete.
        If (obj.RowID = String.Empty) Then obj.RowID = glbConnections.Connection.GetGuid
        If (obj.CapitalAssetID = String.Empty) Then obj.CapitalAssetID = glbConnections.Connection.GetGuid
        Dim strSQL As String
        strSQL = "INSERT INTO [CapitalAssets] ("
        strSQL += "[RowID],"
        strSQL += "[CapitalAssetID],"
        strSQL += "[CCAScheduleID],"
        strSQL += "[Description],"
        strSQL += "[SerialNumber],"
        strSQL += "[PurchaseDate],"
        strSQL += "[OriginalCost],"
        strSQL += "[AdjustedCost],"
        strSQL += "[GSTPaid],"
        strSQL += "[ScreenPSTAmount],"
        strSQL += "[PSTPaid],"
        strSQL += "[AssetLife],"
        strSQL += "[SalvageValue],"
        strSQL += "[ManagementDepreciationRate],"
        strSQL += "[NetBookValue],"
        strSQL += "[BusinessPercent],"
        strSQL += "[PersonalDrawingAccountID],"
        strSQL += "[Tag]) VALUES ("
        ' The VALUES list must stay in the same order as the column list above, since the
        ' statement matches them by position and not by name.
        strSQL += utlData.DbString(obj.RowID) & ","
        strSQL += utlData.DbString(obj.CapitalAssetID) & ","
        ' The two foreign-key columns go through DbStringFK while every other value goes through
        ' DbString; keep that split when adding columns.
        strSQL += utlData.DbStringFK(obj.CCAScheduleID) & ","
        strSQL += utlData.DbString(obj.Description) & ","
        strSQL += utlData.DbString(obj.SerialNumber) & ","
        strSQL += utlData.DbString(obj.PurchaseDate) & ","
        strSQL += utlData.DbString(obj.OriginalCost) & ","
        strSQL += utlData.DbString(obj.AdjustedCost) & ","
        strSQL += utlData.DbString(obj.GSTPaid) & ","
        strSQL += utlData.DbString(obj.ScreenPSTAmount) & ","
        strSQL += utlData.DbString(obj.PSTPaid) & ","
        strSQL += utlData.DbString(obj.AssetLife) & ","
        strSQL += utlData.DbString(obj.SalvageValue) & ","
        strSQL += utlData.DbString(obj.ManagementDepreciationRate) & ","
        strSQL += utlData.DbString(obj.NetBookValue) & ","
        strSQL += utlData.DbString(obj.BusinessPercent) & ","
        strSQL += utlData.DbStringFK(obj.PersonalDrawingAccountID) & ","
        strSQL += utlData.DbString(obj.Tag) & ");"
        Dim intRowsAffected As Integer
        intRowsAffected = glbConnections.Connection.Execute(strSQL)
        Return intRowsAffected
    End Function
    ''' <summary>
    ''' Rewrites every column except RowID and CapitalAssetID. The row is found by CapitalAssetID
    ''' alone, so a return of 0 means no stored row has that ID.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXCapitalAssets) As Integer
        Dim strSQL As String
        strSQL = "UPDATE [CapitalAssets] SET "
        strSQL += "[CCAScheduleID] = " & utlData.DbStringFK(obj.CCAScheduleID) & ","
        strSQL += "[Description] = " & utlData.DbString(obj.Description) & ","
        strSQL += "[SerialNumber] = " & utlData.DbString(obj.SerialNumber) & ","
        strSQL += "[PurchaseDate] = " & utlData.DbString(obj.PurchaseDate) & ","
        strSQL += "[OriginalCost] = " & utlData.DbString(obj.OriginalCost) & ","
        strSQL += "[AdjustedCost] = " & utlData.DbString(obj.AdjustedCost) & ","
        strSQL += "[GSTPaid] = " & utlData.DbString(obj.GSTPaid) & ","
        strSQL += "[ScreenPSTAmount] = " & utlData.DbString(obj.ScreenPSTAmount) & ","
        strSQL += "[PSTPaid] = " & utlData.DbString(obj.PSTPaid) & ","
        strSQL += "[AssetLife] = " & utlData.DbString(obj.AssetLife) & ","
        strSQL += "[SalvageValue] = " & utlData.DbString(obj.SalvageValue) & ","
        strSQL += "[ManagementDepreciationRate] = " & utlData.DbString(obj.ManagementDepreciationRate) & ","
        strSQL += "[NetBookValue] = " & utlData.DbString(obj.NetBookValue) & ","
        strSQL += "[BusinessPercent] = " & utlData.DbString(obj.BusinessPercent) & ","
        strSQL += "[PersonalDrawingAccountID] = " & utlData.DbStringFK(obj.PersonalDrawingAccountID) & ","
        ' The last SET item has no trailing comma, because GetPkWhereClause begins with its own "
        ' WHERE ".
        strSQL += "[Tag] = " & utlData.DbString(obj.Tag)
        strSQL += GetPkWhereClause(obj)
        Dim intRowsAffected As Integer
        intRowsAffected = glbConnections.Connection.Execute(strSQL)
        Return intRowsAffected
    End Function

    ''' <summary>
    ''' Builds the plain SELECT and then swaps its first seven characters, "SELECT ", for "SELECT
    ''' TOP(n) ". For example, with intRows = 5, "SELECT [RowID], ..." becomes "SELECT TOP(5)
    ''' [RowID], ...". This only works while the other overload keeps starting with exactly "SELECT
    ''' ".
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
        Dim strSQL As String
        strSQL = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function
    ''' <summary>
    ''' The column order here is the order MapToObject reads by index, so adding, removing or moving
    ''' a column means changing both places.
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
        Dim strSQL As String
        strSQL = "SELECT "
        strSQL += "[RowID], [CapitalAssetID], [CCAScheduleID], [Description], [SerialNumber], [PurchaseDate], [OriginalCost], [AdjustedCost], [GSTPaid], [ScreenPSTAmount], [PSTPaid], [AssetLife], [SalvageValue], [ManagementDepreciationRate], [NetBookValue], [BusinessPercent], [PersonalDrawingAccountID], [Tag] "
        strSQL += "FROM [CapitalAssets]"
        ' An empty strWhere or strOrderBy leaves out the whole clause. Callers pass bare
        ' predicates, such as the output of GetAvailableSql, without the keyword.
        If Len(strWhere) > 0 Then
            strSQL = strSQL & " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL = strSQL & " ORDER BY " & strOrderBy
        End If
        Return strSQL
    End Function

    ''' <summary>
    ''' Counts the matching rows instead of loading one, so the result is True for one match or for
    ''' several.
    ''' </summary>
    Public Shared Function Exists(ByVal strCapitalAssetID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID)
        Return Count(strWhere) > 0
    End Function
    ''' <summary>
    ''' An empty strWhere is passed straight on; CountAll relies on this to count the whole table.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[CapitalAssets]", strWhere)
    End Function

    ''' <summary>
    ''' The leading space and " WHERE " let the result be appended directly after the last SET item
    ''' in Update.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXCapitalAssets) As String
        Dim strWhere As String
        strWhere = " WHERE "
        strWhere += "[CapitalAssetID] = " & utlData.DbString(obj.CapitalAssetID)
        Return strWhere
    End Function
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function
    ''' <summary>
    ''' Same as the two-argument form, except that the SELECT is limited to the first intRows rows
    ''' through the TOP form of GetSelectString.
    ''' </summary>
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function
    Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function
    ''' <summary>
    ''' Reads by column position 0 to 17, matching the column list in GetSelectString. The inner
    ''' With rdr makes each .MapValue call go to the reader, which fills the named property of obj.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCapitalAssets
        Dim obj As New clsGXCapitalAssets
        With obj
            With rdr
                .MapValue(obj.RowID, 0)
                .MapValue(obj.CapitalAssetID, 1)
                .MapValue(obj.CCAScheduleID, 2)
                .MapValue(obj.Description, 3)
                .MapValue(obj.SerialNumber, 4)
                .MapValue(obj.PurchaseDate, 5)
                .MapValue(obj.OriginalCost, 6)
                .MapValue(obj.AdjustedCost, 7)
                .MapValue(obj.GSTPaid, 8)
                .MapValue(obj.ScreenPSTAmount, 9)
                .MapValue(obj.PSTPaid, 10)
                .MapValue(obj.AssetLife, 11)
                .MapValue(obj.SalvageValue, 12)
                .MapValue(obj.ManagementDepreciationRate, 13)
                .MapValue(obj.NetBookValue, 14)
                .MapValue(obj.BusinessPercent, 15)
                .MapValue(obj.PersonalDrawingAccountID, 16)
                .MapValue(obj.Tag, 17)
            End With
        End With
        Return obj
    End Function

    ''' <summary>
    ''' Returns Nothing either when IsValidForInsertUpdateGen rejects obj, in which case no SQL
    ''' runs, or when Insert reports 0 rows. On success it returns the same object, now carrying any
    ''' generated keys.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXCapitalAssets) As clsGXCapitalAssets
        If Not obj.IsValidForInsertUpdateGen() Then
            Return Nothing
        Else
            If Insert(obj) > 0 Then
                Return obj
            Else
                Return Nothing
            End If
        End If
    End Function

    ''' <summary>
    ''' Keys each asset by GetListKey. Hashtable.Add throws if two rows produce the same key, and
    ''' strOrderBy has no effect on lookups.
    ''' </summary>
    Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable

        Dim obj As clsGXCapitalAssets
        Dim hshReturn As New Hashtable

        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            hshReturn.Add(obj.GetListKey, obj)
        End While
        rdr.Close()

        Return hshReturn

    End Function
    ''' <summary>
    ''' Keeps rows in the order the query returns them, unlike the keyed collections.
    ''' </summary>
    Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList

        Dim obj As clsGXCapitalAssets
        Dim arlReturn As New ArrayList

        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            arlReturn.Add(obj)
        End While
        rdr.Close()

        Return arlReturn

    End Function
    Public Shared Function GetList(strWhere As String, strOrderBy As String) As Generic.List(Of clsGXCapitalAssets)

        Dim lstReturn As New Generic.List(Of clsGXCapitalAssets)

        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            lstReturn.Add(MapToObject(rdr))
        End While
        rdr.Close()

        Return lstReturn

    End Function
    ''' <summary>
    ''' Same as GetList, but the query is limited to intRows rows, so strOrderBy decides which rows
    ''' are kept.
    ''' </summary>
    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As Generic.List(Of clsGXCapitalAssets)

        Dim lstReturn As New Generic.List(Of clsGXCapitalAssets)

        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read()
            lstReturn.Add(MapToObject(rdr))
        End While
        rdr.Close()

        Return lstReturn

    End Function
    ''' <summary>
    ''' Returns every asset, sorted by Description.
    ''' </summary>
    Public Shared Function GetListAll() As Generic.List(Of clsGXCapitalAssets)
        Return GetList("", "[Description]")
    End Function
    ''' <summary>
    ''' Typed form of GetHashTable. Dictionary.Add also throws on a duplicate GetListKey.
    ''' </summary>
    Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Generic.Dictionary(Of String, clsGXCapitalAssets)

        Dim obj As clsGXCapitalAssets
        Dim dctReturn As New Generic.Dictionary(Of String, clsGXCapitalAssets)

        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            dctReturn.Add(obj.GetListKey, obj)
        End While
        rdr.Close()

        Return dctReturn

    End Function
    Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXCapitalAssets)
        Return GetDictionary("", "[Description]")
    End Function

    ''' <summary>
    ''' Passes an empty filter, so Count adds no WHERE condition.
    ''' </summary>
    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function
    ''' <summary>
    ''' An empty ID returns Nothing without querying. If several rows share the ID, the loop keeps
    ''' overwriting objReturn, so the last row read is returned; no match leaves Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strCapitalAssetID As String) As clsGXCapitalAssets
        Dim strWhere As String = String.Empty
        If (strCapitalAssetID = String.Empty) Then
            Return Nothing
        End If
        strWhere = "[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID)

        Dim rdr As clsDbReader = GetDataReader(strWhere, "")
        Dim objReturn As clsGXCapitalAssets = Nothing
        While rdr.Read
            objReturn = MapToObject(rdr)
        End While
        rdr.Close()
        Return objReturn
    End Function
    ''' <summary>
    ''' Works like GetByKey but filters on RowID and has no early return for an empty argument, so
    ''' an empty ID still runs a query.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXCapitalAssets
        Dim strWhere As String = String.Empty
        strWhere = "[RowID] = " & utlData.DbString(strRowID)

        Dim rdr As clsDbReader = GetDataReader(strWhere, "")
        Dim objReturn As clsGXCapitalAssets = Nothing
        While rdr.Read
            objReturn = MapToObject(rdr)
        End While
        rdr.Close()
        Return objReturn
    End Function
    ''' <summary>
    ''' Private; outside callers delete through Delete, DeleteWhere and the DeleteBy methods, which
    ''' all end here.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strCapitalAssetID As String) As Integer
        Dim strSQL As String
        strSQL = "DELETE FROM [CapitalAssets] WHERE "
        strSQL += "[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID)
        Dim intRowsAffected As Integer
        intRowsAffected = glbConnections.Connection.Execute(strSQL)
        Return intRowsAffected
    End Function
    ''' <summary>
    ''' Only CapitalAssetID is used to find the row; the other properties of obj are ignored.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXCapitalAssets) As Integer
        Dim intRowsAffected As Integer = 0
        intRowsAffected = DeleteByKey(obj.CapitalAssetID)
        Return intRowsAffected
    End Function

    ''' <summary>
    ''' Loads the matching assets first and then deletes them one statement at a time by
    ''' CapitalAssetID. The result is the sum of the rows each statement affected. An empty strWhere
    ''' deletes the whole table row by row.
    ''' </summary>
    Public Shared Function DeleteWhere(strWhere As String) As Integer
        Dim obj As clsGXCapitalAssets
        Dim intRowsAffected As Integer = 0
        For Each obj In GetList(strWhere, "")
            intRowsAffected = intRowsAffected + Delete(obj)
        Next
        Return intRowsAffected
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' Returns the distinct Tag values of the table as list items, built by the connection helper.
    ''' </summary>
    Public Shared Function GetUniqueTagsAsListItems() As System.Collections.Generic.List(Of agxListItemString)
        Return glbConnections.Connection.GetUniqueAsListItems("[CapitalAssets]", "[Tag]")
    End Function
    ''' <summary>
    ''' Retags every asset whose Tag equals strFrom.
    ''' </summary>
    Public Shared Function UpdateUniqueTag(strFrom As String, strTo As String) As Boolean

        Dim objItem As clsGXCapitalAssets

        Dim objList As System.Collections.Generic.List(Of clsGXCapitalAssets)
        ' Get the list of items with the from tag
        objList = GetList("[Tag] = " & utlData.DbString(strFrom), "")

        ' Change the tag and update it
        For Each objItem In objList
            ' The tag is changed before the validity check, so validation sees the new value.
            objItem.Tag = strTo
            ' Returns False at the first asset that fails validation or that Update reports as 0
            ' rows. Assets already updated keep the new tag, since nothing here undoes them. If no
            ' asset has strFrom, the loop does not run and the result is True.
            If Not (objItem.IsValidForInsertUpdateGen) Then
                Return False
            End If
            If Update(objItem) = 0 Then
                Return False
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' The foreign-key value is formatted with DbStringFK, the same way Insert and Update write it,
    ''' so the comparison uses the same form as the stored value.
    ''' </summary>
    Public Shared Function CountByCCAScheduleID(strCCAScheduleID As String) As Integer
        Return glbConnections.Connection.Count("[CapitalAssets]", "[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID))
    End Function
    Public Shared Function GetListByCCAScheduleID(strCCAScheduleID As String) As Generic.List(Of clsGXCapitalAssets)
        Return GetList("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID), "[Description]")
    End Function
    ''' <summary>
    ''' Unlike GetListByCCAScheduleID, no sort order is given.
    ''' </summary>
    Public Shared Function GetDictionaryByCCAScheduleID(strCCAScheduleID As String) As Generic.Dictionary(Of String, clsGXCapitalAssets)
        Return GetDictionary("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID), "")
    End Function
    ''' <summary>
    ''' Deletes through DeleteWhere, so each matching asset is removed by its own statement.
    ''' </summary>
    Public Shared Function DeleteByCCAScheduleID(strCCAScheduleID As String) As Integer
        Return DeleteWhere("[CCAScheduleID] = " & utlData.DbStringFK(strCCAScheduleID))
    End Function
    Public Shared Function CountByPersonalDrawingAccountID(strPersonalDrawingAccountID As String) As Integer
        Return glbConnections.Connection.Count("[CapitalAssets]", "[PersonalDrawingAccountID] = " & utlData.DbStringFK(strPersonalDrawingAccountID))
    End Function
    Public Shared Function GetListByPersonalDrawingAccountID(strPersonalDrawingAccountID As String) As Generic.List(Of clsGXCapitalAssets)
        Return GetList("[PersonalDrawingAccountID] = " & utlData.DbStringFK(strPersonalDrawingAccountID), "[Description]")
    End Function
    Public Shared Function GetDictionaryByPersonalDrawingAccountID(strPersonalDrawingAccountID As String) As Generic.Dictionary(Of String, clsGXCapitalAssets)
        Return GetDictionary("[PersonalDrawingAccountID] = " & utlData.DbStringFK(strPersonalDrawingAccountID), "")
    End Function
    Public Shared Function DeleteByPersonalDrawingAccountID(strPersonalDrawingAccountID As String) As Integer
        Return DeleteWhere("[PersonalDrawingAccountID] = " & utlData.DbStringFK(strPersonalDrawingAccountID))
    End Function

    ''' <summary>
    ''' Decides availability from the asset's own transaction details, in a fixed order. Any
    ''' unreversed "F" detail gives False. Otherwise, any unreversed "C" detail gives True.
    ''' Otherwise, a reversed "C" detail gives False. An asset with no details at all gives True.
    ''' </summary>
    Public Shared Function IsAvailableForSale(ByVal strCapitalAssetID As String, Optional ByVal strTransactionIDToExclude As String = "") As Boolean

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL += "    COUNT(*) "
        strSQL += "FROM "
        strSQL += "    [TransactionDetails] "
        strSQL += "WHERE "
        ' The shared prefix ends in " AND ", and each check below adds one parenthesised condition
        ' to finish the statement.
        strSQL += "    [TransactionDetails].[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID) & " AND "
        ' Details of the excluded transaction are left out of all three counts. The filter is on
        ' TransactionID, while GetAvailableSql excludes by TransactionDetailID.
        If strTransactionIDToExclude <> String.Empty Then
            strSQL += " [TransactionDetails].[TransactionID] <> " & utlData.DbString(strTransactionIDToExclude) & " AND "
        End If

        Dim strCountSQL As String

        ' This check runs first, so an asset with both a purchase and an unreversed sale is
        ' reported as unavailable.
        strCountSQL = strSQL & " ([TransactionDetails].[TransactionDetailIDBeingReversed] IS NULL AND [TransactionDetails].[TransactionDetailType] = " & utlData.DbString("F") & ") "
        If glbConnections.Connection.GetItemInteger(strCountSQL) > 0 Then
            Return False
        End If

        strCountSQL = strSQL & " ([TransactionDetails].[TransactionDetailIDBeingReversed] IS NULL AND [TransactionDetails].[TransactionDetailType] = " & utlData.DbString("C") & ") "
        If glbConnections.Connection.GetItemInteger(strCountSQL) > 0 Then
            Return True
        End If

        ' This check is reached only when there is no unreversed "C" detail, so a purchase whose
        ' only "C" details are reversed counts as not available.
        strCountSQL = strSQL & " ([TransactionDetails].[TransactionDetailIDBeingReversed] IS NOT NULL AND [TransactionDetails].[TransactionDetailType] = " & utlData.DbString("C") & ") " ' Reversed c
        If glbConnections.Connection.GetItemInteger(strCountSQL) > 0 Then
            Return False
        End If

        Return True

    End Function


    ''' <summary>
    ''' True when the asset has at least one detail whose type is one of strTransactionDetailTypes
    ''' and whose parent transaction is not a reversal.
    ''' </summary>
    Public Shared Function HasTransactionDetailTypes(ByVal strCapitalAssetID As String, ByVal ParamArray strTransactionDetailTypes() As String) As Boolean

        ' With no types given, it returns False without querying, which also keeps an empty IN ()
        ' list out of the SQL.
        If strTransactionDetailTypes.Length = 0 Then
            Return False
        End If

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL += "    COUNT(*) "
        strSQL += "FROM "
        strSQL += "    [Transactions], "
        strSQL += "    [TransactionDetails] "
        strSQL += "WHERE "
        strSQL += "    [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND "
        ' Reversals are judged here by the transaction's TransactionIDBeingReversed, not by the
        ' detail-level column that IsAvailableForSale checks.
        strSQL += "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        strSQL += "    [TransactionDetails].[TransactionDetailType] IN (" & utlData.DbStringList(strTransactionDetailTypes) & ") AND "
        strSQL += "    [TransactionDetails].[CapitalAssetID] = " & utlData.DbString(strCapitalAssetID)

        Return glbConnections.Connection.GetItemInteger(strSQL) > 0

    End Function

    ''' <summary>
    ''' Returns only a WHERE predicate, not a full query. Its subqueries refer to
    ''' [CapitalAssets].[CapitalAssetID], so it only works inside a query over [CapitalAssets], such
    ''' as the ones GetSelectString builds.
    ''' </summary>
    Private Shared Function GetAvailableSql(Optional ByVal strTranactionDetailIDToExlude As String = "") As String

        Dim strExclude As String = String.Empty
        Dim strSQL As String

        ' When set, one TransactionDetailID is left out of all three subqueries. The trailing "
        ' AND " joins it to the condition that follows each WHERE.
        If strTranactionDetailIDToExlude <> String.Empty Then
            strExclude = " [TransactionDetailID] <> " & utlData.DbString(strTranactionDetailIDToExlude) & " AND "
        End If

        ' Written as NOT (unreversed sale exists OR (reversed purchase exists AND no unreversed
        ' purchase exists)). This gives the same outcome as the three steps of IsAvailableForSale,
        ' and an asset with no details passes.
        strSQL = "NOT ( "
        strSQL += "    EXISTS (SELECT NULL FROM [TransactionDetails] "
        strSQL += "        WHERE " & strExclude
        strSQL += "            [TransactionDetailIDBeingReversed] IS NULL"
        strSQL += "        AND [TransactionDetailType] = " & utlData.DbString("F")
        strSQL += "        AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "
        strSQL += "    OR ("
        strSQL += "        EXISTS (SELECT NULL FROM [TransactionDetails] "
        strSQL += "            WHERE " & strExclude
        strSQL += "                [TransactionDetailIDBeingReversed] IS NOT NULL"
        strSQL += "            AND [TransactionDetailType] = " & utlData.DbString("C")
        strSQL += "            AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "
        strSQL += "        AND "
        strSQL += "        NOT EXISTS (SELECT NULL FROM [TransactionDetails] "
        strSQL += "            WHERE " & strExclude
        strSQL += "                [TransactionDetailIDBeingReversed] IS NULL"
        strSQL += "            AND [TransactionDetailType] = " & utlData.DbString("C")
        strSQL += "            AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "
        strSQL += "    )"
        strSQL += ") "

        Return strSQL

    End Function

    ''' <summary>
    ''' Same predicate as the other overload, but each subquery joins [Transactions] and counts only
    ''' details whose transaction is dated on or before dtmAsAt.
    ''' </summary>
    Private Shared Function GetAvailableSql(ByVal dtmAsAt As Date) As String

        Dim strExclude As String = String.Empty
        Dim strSQL As String

        strSQL = "NOT ( "
        strSQL += "    EXISTS (SELECT NULL FROM [Transactions], [TransactionDetails] "
        strSQL += "        WHERE "
        strSQL += "            [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] "
        ' A sale dated after dtmAsAt is ignored, so an asset sold later still counts as available
        ' at the earlier date.
        strSQL += "        AND [Transactions].[TransactionDate] <= " & utlData.DbString(dtmAsAt)
        strSQL += "        AND [TransactionDetailIDBeingReversed] IS NULL"
        strSQL += "        AND [TransactionDetailType] = " & utlData.DbString("F")
        strSQL += "        AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "
        strSQL += "    OR ("
        strSQL += "        EXISTS (SELECT NULL FROM [Transactions], [TransactionDetails] "
        strSQL += "            WHERE "
        strSQL += "                [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] "
        strSQL += "            AND [Transactions].[TransactionDate] <= " & utlData.DbString(dtmAsAt)
        strSQL += "            AND [TransactionDetailIDBeingReversed] IS NOT NULL"
        strSQL += "            AND [TransactionDetailType] = " & utlData.DbString("C")
        strSQL += "            AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "
        strSQL += "        AND "
        strSQL += "        NOT EXISTS (SELECT NULL FROM [Transactions], [TransactionDetails] "
        strSQL += "            WHERE "
        strSQL += "                [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] "
        strSQL += "            AND [Transactions].[TransactionDate] <= " & utlData.DbString(dtmAsAt)
        strSQL += "            AND [TransactionDetailIDBeingReversed] IS NULL"
        strSQL += "            AND [TransactionDetailType] = " & utlData.DbString("C")
        strSQL += "            AND [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "
        strSQL += "    )"
        strSQL += ") "

        Return strSQL

    End Function

    ''' <summary>
    ''' Returns one total per BookValueAccountID, built from each asset's most recent fair market
    ''' value at or before dtmMaxDate's month. Assets with no value in that range drop out.
    ''' Availability is tested as of dtmMaxDate.
    ''' </summary>
    Public Shared Function GetFairMarketValues(ByVal dtmMaxDate As Date) As System.Collections.Generic.Dictionary(Of String, Decimal)

        Dim intMaxDate As Integer
        Dim strSQL As String

        ' Turns year and month into one sortable integer. Because a month is below 100, month 12
        ' of year N gives N*100+12, which sorts below (N+1)*100+1; the subquery and the join
        ' compare [Year]*100+[Month] the same way.
        intMaxDate = dtmMaxDate.Year * 100 + dtmMaxDate.Month

        strSQL = "SELECT "
        strSQL += "    CCASchedule.BookValueAccountID, "
        strSQL += "    SUM(CapitalAssetFairMarketValues.TotalValue) "
        strSQL += "FROM "
        strSQL += "    CCASchedule, "
        strSQL += "    CapitalAssets, "
        strSQL += "    CapitalAssetFairMarketValues, "
        ' TopValues holds, for each asset, the latest year-month at or before the limit that has a
        ' fair market value row. Assets whose rows all come later do not appear in it and so drop
        ' out of the join.
        strSQL += "    (SELECT CapitalAssetID, MAX([Year] * 100 + [Month]) AS TopDate FROM CapitalAssetFairMarketValues WHERE ([Year] * 100 + [Month]) <= " & utlData.DbString(intMaxDate) & " GROUP BY CapitalAssetID) AS TopValues "
        strSQL += "WHERE "
        strSQL += "    CCASchedule.CCAScheduleID = CapitalAssets.CCAScheduleID AND "
        strSQL += "    CapitalAssetFairMarketValues.CapitalAssetID = CapitalAssets.CapitalAssetID AND "
        strSQL += "    CapitalAssetFairMarketValues.CapitalAssetID = TopValues.CapitalAssetID AND "
        ' If an asset has more than one value row for its latest year-month, all of them match
        ' here and are added into the sum.
        strSQL += "    ([CapitalAssetFairMarketValues].[Year] * 100 + [CapitalAssetFairMarketValues].[Month]) = TopValues.TopDate AND "
        ' Uses the dated overload, so only sales dated on or before dtmMaxDate leave an asset out.
        strSQL += "    (" & GetAvailableSql(dtmMaxDate) & ")"
        strSQL += "GROUP BY"
        strSQL += "    CCASchedule.BookValueAccountID"

        ' The connection helper turns the two selected columns, the account ID and the sum, into
        ' the returned dictionary.
        Return glbConnections.Connection.GetStringDecimalDictionary(strSQL)

    End Function


    ''' <summary>
    ''' Uses the undated predicate with no exclusion, so every transaction detail counts whatever
    ''' its date.
    ''' </summary>
    Public Shared Function GetAvailableForSale() As System.Collections.Generic.Dictionary(Of String, clsGXCapitalAssets)
        Return GetDictionary(GetAvailableSql(), "[Description]")
    End Function

    ''' <summary>
    ''' Returns bare CapitalAssetID strings as of dtmAsAt, with no ORDER BY.
    ''' </summary>
    Public Shared Function GetAvailableForSaleIDList(ByVal dtmAsAt As Date) As List(Of String)
        Dim lstReturn As New List(Of String)
        Dim strSQL As String
        strSQL = "SELECT [CapitalAssetID] FROM [CapitalAssets] WHERE "
        strSQL += GetAvailableSql(dtmAsAt)
        Return glbConnections.Connection.GetStringList(strSQL)
    End Function

    ''' <summary>
    ''' Undated form: every transaction detail counts.
    ''' </summary>
    Public Shared Function GetAvailableForSaleIDList() As List(Of String)
        Dim lstReturn As New List(Of String)
        Dim strSQL As String
        strSQL = "SELECT [CapitalAssetID] FROM [CapitalAssets] WHERE "
        strSQL += GetAvailableSql()
        Return glbConnections.Connection.GetStringList(strSQL)
    End Function

    ''' <summary>
    ''' GetAvailableSql returns a self-contained NOT ( ... ), so the appended AND applies to the
    ''' whole predicate.
    ''' </summary>
    Public Shared Function GetAvailableForSaleExcludeID(ByVal strIDToExclude As String) As System.Collections.Generic.List(Of clsGXCapitalAssets)
        Dim strSQL As String
        strSQL = GetAvailableSql() & " AND [CapitalAssetID] <> " & utlData.DbString(strIDToExclude)
        Return GetList(strSQL, "[Description]")
    End Function

    ''' <summary>
    ''' Keeps available assets whose schedule has the given ClassNumber, sorted by Description.
    ''' </summary>
    Public Shared Function GetAvailableForSaleByClassNumber(ByVal strClassNumber As String) As System.Collections.Generic.List(Of clsGXCapitalAssets)
        Dim strSQL As String
        strSQL = GetAvailableSql() & " AND [CCAScheduleID] IN (SELECT [CCAScheduleID] FROM [CCASchedule] WHERE [ClassNumber] = " & utlData.DbString(strClassNumber) & ")"
        Return GetList(strSQL, "[Description]")
    End Function

    ''' <summary>
    ''' Keeps available assets whose schedule has the given BookValueAccountID.
    ''' </summary>
    Public Shared Function GetAvailableForSaleByAccountID(ByVal strAccountID As String) As System.Collections.Generic.List(Of clsGXCapitalAssets)
        Dim strSQL As String
        strSQL = GetAvailableSql() & " AND [CCAScheduleID] IN (SELECT [CCAScheduleID] FROM [CCASchedule] WHERE [BookValueAccountID] = " & utlData.DbString(strAccountID) & ")"
        Return GetList(strSQL, "[Description]")
    End Function
    ''' <summary>
    ''' Takes the TransactionDate from the asset's "C" details whose transaction is not a reversal.
    ''' With no ORDER BY, which row is used when several match depends on the database and on
    ''' GetItemDateTime.
    ''' </summary>
    Public Shared Function GetPurchaseDate(ByVal strCapitalAssetId As String) As Date

        Dim strSQL As String
        strSQL = "SELECT "
        strSQL += "    [TransactionDate] "
        strSQL += "FROM "
        strSQL += "    [Transactions], "
        strSQL += "    [TransactionDetails] "
        strSQL += "WHERE "
        strSQL += "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        strSQL += "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
        strSQL += "    [TransactionDetails].[TransactionDetailType] = " & utlData.DbString("C") & " AND "
        strSQL += "    [TransactionDetails].[CapitalAssetID] = " & utlData.DbString(strCapitalAssetId)
        Return glbConnections.Connection.GetItemDateTime(strSQL)

    End Function
    ''' <summary>
    ''' Returns the total ScreenAmount of the schedule's "C" details when blnPurchases is True, or
    ''' of its "F" details when False. Each amount is scaled by the asset's BusinessPercent divided
    ''' by 100.
    ''' </summary>
    Public Shared Function GetPurchasesOrSalesByCCAScheduleID(ByVal strCCAScheduleID As String, ByVal blnPurchases As Boolean) As Decimal
        Dim strSql As String
        strSql = "SELECT SUM(TD.ScreenAmount * (CA.BusinessPercent / 100))"
        strSql += " FROM [TransactionDetails] TD"
        strSql += " INNER JOIN [CapitalAssets] CA ON CA.[CapitalAssetID] = TD.[CapitalAssetID]"
        ' This filter does not test either reversal column, so reversed details are included in
        ' the sum.
        strSql += " WHERE TD.[TransactionDetailType] = " & utlData.DbString(If(blnPurchases, "C", "F"))
        strSql += " AND CA.[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID)
        Return glbConnections.Connection.GetItemDecimal(strSql)
    End Function
    ''' <summary>
    ''' Returns a typed list, not an ArrayList, of assets whose schedule has the given ClassNumber,
    ''' sorted by Description. Availability is not checked.
    ''' </summary>
    Public Shared Function GetArrayListByCCAClass(strClassNumber As String) As Generic.List(Of clsGXCapitalAssets)


        Dim strSql As String
        strSql = "CCAScheduleID in (select CCAScheduleID from CCASchedule Where ClassNumber = " & utlData.DbString(strClassNumber) & " ) "

        Return GetList(strSql, "Description ASC")
    End Function
End Class
End Namespace
