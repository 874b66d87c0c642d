' Reads and writes the BenchmarkingSettings table for clsGXBenchmarkingSettings objects and keeps
' one cached settings object that callers fetch through GetRecord. Insert and Update build SQL
' from every settings column. Reads go through GetSelectString, GetDataReader and MapToObject,
' whose column ordinals follow the SELECT list. The cache field is shared by all callers:
' GetRecord fills it from the first row returned, SetRecord replaces it, and Update and
' ResetRecord clear it so the next GetRecord reads the database again. Update and Exists pick a
' row by BenchmarkingSettingID.
Namespace AEDB
Friend Class prvGXBenchmarkingSettings
    ''' <summary>
    ''' Holds the object GetRecord hands out; Nothing means not loaded. The same instance goes to
    ''' every caller until it is cleared or replaced.
    ''' </summary>
    Private Shared mobjBenchmarkingSettings As clsGXBenchmarkingSettings = Nothing

	''' <summary>
	''' Generates GUIDs for RowID and BenchmarkingSettingID when they are empty, then writes all 22
	''' columns; the column list and the VALUES list must stay in the same order. The cached record
	''' is left as it is here.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXBenchmarkingSettings) As Integer
		Dim intResult As Integer
		Dim strSql As String
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If
		If obj.BenchmarkingSettingID = String.Empty Then
			obj.BenchmarkingSettingID = glbConnections.Connection.GetGuid()
		End If
		strSql = "INSERT INTO [BenchmarkingSettings] ("
		strSql = strSql + "[RowID],"
		strSql = strSql + "[BenchmarkingSettingID],"
		strSql = strSql + "[FinancialRatiosAccountingMethod],"
		strSql = strSql + "[FinancialRatiosBalanceSource],"
		strSql = strSql + "[FinancialRatiosEndDate],"
		strSql = strSql + "[FinancialRatiosShowFiveYear],"
        strSql = strSql + "[ProductionUnitCostingReportType],"
        strSql = strSql + "[ProductionUnitCostingMethod],"
		strSql = strSql + "[ProductionUnitCostingQuantity],"
		strSql = strSql + "[ProductionUnitCostingQuantityLabel],"
		strSql = strSql + "[ProductionUnitCostingShowFiveYear],"
        strSql = strSql + "[ProductionUnitCostingFiscalYearID],"
        strSql = strSql + "[AverageSalePriceStartDate],"
        strSql = strSql + "[AverageSalePriceEndDate],"
		strSql = strSql + "[AverageSalePriceShowZero],"
        strSql = strSql + "[AverageSalePriceShowFiveYear],"
        strSql = strSql + "[EfficiencyMeasuresShowFiveYear],"
        strSql = strSql + "[EfficiencyMeasuresAccountingMethod],"
        strSql = strSql + "[EfficiencyMeasuresShowChart],"
        strSql = strSql + "[CostOfProductionCommodityID],"
        strSql = strSql + "[CostOfProductionQuantity],"
        strSql = strSql + "[CostOfProductionCropYear]) VALUES ("
        strSql = strSql + DbString(obj.RowID) + ","
		strSql = strSql + DbString(obj.BenchmarkingSettingID) + ","
		strSql = strSql + DbString(obj.FinancialRatiosAccountingMethod) + ","
		strSql = strSql + DbString(obj.FinancialRatiosBalanceSource) + ","
		strSql = strSql + DbString(obj.FinancialRatiosEndDate) + ","
		strSql = strSql + DbString(obj.FinancialRatiosShowFiveYear) + ","
        strSql = strSql + DbString(obj.ProductionUnitCostingReportType) + ","
        strSql = strSql + DbString(obj.ProductionUnitCostingMethod) + ","
		strSql = strSql + DbString(obj.ProductionUnitCostingQuantity) + ","
		strSql = strSql + DbString(obj.ProductionUnitCostingQuantityLabel) + ","
		strSql = strSql + DbString(obj.ProductionUnitCostingShowFiveYear) + ","
        ' The two foreign-key columns, ProductionUnitCostingFiscalYearID and
        ' CostOfProductionCommodityID, go through DbStringFK, the helper their count and list
        ' filters also use.
        strSql = strSql + DbStringFK(obj.ProductionUnitCostingFiscalYearID) + ","
        strSql = strSql + DbString(obj.AverageSalePriceStartDate) + ","
        strSql = strSql + DbString(obj.AverageSalePriceEndDate) + ","
		strSql = strSql + DbString(obj.AverageSalePriceShowZero) + ","
        strSql = strSql + DbString(obj.AverageSalePriceShowFiveYear) + ","
        strSql = strSql + DbString(obj.EfficiencyMeasuresShowFiveYear) + ","
        strSql = strSql + DbString(obj.EfficiencyMeasuresAccountingMethod) + ","
        strSql = strSql + DbString(obj.EfficiencyMeasuresShowChart) + ","
        strSql = strSql + DbStringFK(obj.CostOfProductionCommodityID) + ","
        strSql = strSql + DbString(obj.CostOfProductionQuantity) + ","
        strSql = strSql + DbString(obj.CostOfProductionCropYear) + ");"
        intResult = glbConnections.Connection.Execute(strSql)
        Return intResult
	End Function
	''' <summary>
	''' Writes the 20 non-key columns to the row with obj's BenchmarkingSettingID. After Execute
	''' returns it clears the cache, so a later GetRecord reloads the stored values instead of
	''' returning an older object.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXBenchmarkingSettings) As Integer
		Dim intResult As Integer
		Dim strSql As String
		strSql = "UPDATE [BenchmarkingSettings] SET "
		strSql = strSql + "[FinancialRatiosAccountingMethod] = " + DbString(obj.FinancialRatiosAccountingMethod) + ","
		strSql = strSql + "[FinancialRatiosBalanceSource] = " + DbString(obj.FinancialRatiosBalanceSource) + ","
		strSql = strSql + "[FinancialRatiosEndDate] = " + DbString(obj.FinancialRatiosEndDate) + ","
		strSql = strSql + "[FinancialRatiosShowFiveYear] = " + DbString(obj.FinancialRatiosShowFiveYear) + ","
        strSql = strSql + "[ProductionUnitCostingReportType] = " + DbString(obj.ProductionUnitCostingReportType) + ","
        strSql = strSql + "[ProductionUnitCostingMethod] = " + DbString(obj.ProductionUnitCostingMethod) + ","
		strSql = strSql + "[ProductionUnitCostingQuantity] = " + DbString(obj.ProductionUnitCostingQuantity) + ","
		strSql = strSql + "[ProductionUnitCostingQuantityLabel] = " + DbString(obj.ProductionUnitCostingQuantityLabel) + ","
		strSql = strSql + "[ProductionUnitCostingShowFiveYear] = " + DbString(obj.ProductionUnitCostingShowFiveYear) + ","
        strSql = strSql + "[ProductionUnitCostingFiscalYearID] = " + DbStringFK(obj.ProductionUnitCostingFiscalYearID) + ","
        strSql = strSql + "[AverageSalePriceStartDate] = " + DbString(obj.AverageSalePriceStartDate) + ","
        strSql = strSql + "[AverageSalePriceEndDate] = " + DbString(obj.AverageSalePriceEndDate) + ","
		strSql = strSql + "[AverageSalePriceShowZero] = " + DbString(obj.AverageSalePriceShowZero) + ","
        strSql = strSql + "[AverageSalePriceShowFiveYear] = " + DbString(obj.AverageSalePriceShowFiveYear) + ","
        strSql = strSql + "[EfficiencyMeasuresShowFiveYear] = " + DbString(obj.EfficiencyMeasuresShowFiveYear) + ","
        strSql = strSql + "[EfficiencyMeasuresAccountingMethod] = " + DbString(obj.EfficiencyMeasuresAccountingMethod) + ","
        strSql = strSql + "[EfficiencyMeasuresShowChart] = " + DbString(obj.EfficiencyMeasuresShowChart) + ","
        strSql = strSql + "[CostOfProductionCommodityID] = " + DbStringFK(obj.CostOfProductionCommodityID) + ","
        strSql = strSql + "[CostOfProductionQuantity] = " + DbString(obj.CostOfProductionQuantity) + ","
        strSql = strSql + "[CostOfProductionCropYear] = " + DbString(obj.CostOfProductionCropYear)
        ' The leading space in GetPkWhereClause separates WHERE from the last SET value.
        strSql = strSql + GetPkWhereClause(obj)
        intResult = glbConnections.Connection.Execute(strSql)
        ResetRecord()
        Return intResult
    End Function
    #Region " Private shared helper functions "


    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, _
                                            intRows As Integer) As String
        Dim strSql As String
        strSql = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) strips the 7-character "SELECT " prefix, so "SELECT [RowID], ..." becomes
        ' "SELECT TOP(" + DbString(intRows) + ") [RowID], ..." and the WHERE and ORDER BY tail is
        ' kept.
        strSql = "SELECT TOP(" + DbString(intRows) + ") " + strSql.Substring(7)
        Return strSql
    End Function
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
		Dim strSql As String
		strSql = "SELECT "
		' This order fixes the ordinals 0 to 21 that MapToObject reads; a column added here must
		' also be added there at the matching position.
		strSql = strSql + "[RowID], [BenchmarkingSettingID], [FinancialRatiosAccountingMethod], [FinancialRatiosBalanceSource], [FinancialRatiosEndDate], [FinancialRatiosShowFiveYear], [ProductionUnitCostingReportType], [ProductionUnitCostingMethod], [ProductionUnitCostingQuantity], [ProductionUnitCostingQuantityLabel], [ProductionUnitCostingShowFiveYear], [ProductionUnitCostingFiscalYearID], [AverageSalePriceStartDate], [AverageSalePriceEndDate], [AverageSalePriceShowZero], [AverageSalePriceShowFiveYear], [EfficiencyMeasuresShowFiveYear], [EfficiencyMeasuresAccountingMethod], [EfficiencyMeasuresShowChart], [CostOfProductionCommodityID], [CostOfProductionQuantity], [CostOfProductionCropYear] "
        strSql = strSql + "FROM [BenchmarkingSettings]"
		' An empty or Nothing filter or sort leaves the clause out, because Len gives 0 for both;
		' GetListAll relies on this to read every row.
		If Len(strWhere) > 0 Then
			strSql = strSql + " WHERE " + strWhere
		End If
		If Len(strOrderBy) > 0 Then
			strSql = strSql + " ORDER BY " + strOrderBy
		End If
		Return strSql
	End Function
	''' <summary>
	''' True when at least one row has this BenchmarkingSettingID, found through Count without
	''' loading the row.
	''' </summary>
	Public Shared Function Exists(strBenchmarkingSettingID As String) As Boolean
		Dim strWhere As String = String.Empty
		strWhere = "[BenchmarkingSettingID] = " + DbString(strBenchmarkingSettingID)
		Return (Count(strWhere) > 0)
	End Function
	Public Shared Function Count(strWhere As String) As Integer
		Dim intCount As Integer
		intCount = glbConnections.Connection.Count("[BenchmarkingSettings]", strWhere)
		Return intCount
	End Function
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXBenchmarkingSettings) As String
		Dim strWhere As String = " WHERE "
		strWhere = strWhere + "[BenchmarkingSettingID] = " + DbString(obj.BenchmarkingSettingID)
		Return strWhere
	End Function
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, _
                                         intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function
    Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function
	''' <summary>
	''' Each ordinal matches the SELECT position. For example, ordinal 11 is
	''' ProductionUnitCostingFiscalYearID, the twelfth column listed, so the two lists must change
	''' together.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBenchmarkingSettings
		Dim obj As New clsGXBenchmarkingSettings
		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.BenchmarkingSettingID, 1)
		rdr.MapValue(obj.FinancialRatiosAccountingMethod, 2)
		rdr.MapValue(obj.FinancialRatiosBalanceSource, 3)
		rdr.MapValue(obj.FinancialRatiosEndDate, 4)
		rdr.MapValue(obj.FinancialRatiosShowFiveYear, 5)
        rdr.MapValue(obj.ProductionUnitCostingReportType, 6)
        rdr.MapValue(obj.ProductionUnitCostingMethod, 7)
		rdr.MapValue(obj.ProductionUnitCostingQuantity, 8)
		rdr.MapValue(obj.ProductionUnitCostingQuantityLabel, 9)
		rdr.MapValue(obj.ProductionUnitCostingShowFiveYear, 10)
        rdr.MapValue(obj.ProductionUnitCostingFiscalYearID, 11)
        rdr.MapValue(obj.AverageSalePriceStartDate, 12)
        rdr.MapValue(obj.AverageSalePriceEndDate, 13)
		rdr.MapValue(obj.AverageSalePriceShowZero, 14)
        rdr.MapValue(obj.AverageSalePriceShowFiveYear, 15)
        rdr.MapValue(obj.EfficiencyMeasuresShowFiveYear, 16)
        rdr.MapValue(obj.EfficiencyMeasuresAccountingMethod, 17)
        rdr.MapValue(obj.EfficiencyMeasuresShowChart, 18)
        rdr.MapValue(obj.CostOfProductionCommodityID, 19)
        rdr.MapValue(obj.CostOfProductionQuantity, 20)
        rdr.MapValue(obj.CostOfProductionCropYear, 21)


        Return obj
	End Function
    ''' <summary>
    ''' Returns the cached object when present, even if the table has changed since. Otherwise it
    ''' loads every row and caches the first; with no ORDER BY, that is whichever row the database
    ''' returns first. An empty table returns Nothing and leaves the cache empty, so each later call
    ''' queries again.
    ''' </summary>
    Public Shared Function GetRecord() As clsGXBenchmarkingSettings
        If Not mobjBenchmarkingSettings Is Nothing Then
            Return mobjBenchmarkingSettings
        End If
        Dim objList As List(Of clsGXBenchmarkingSettings)
        objList = prvGXBenchmarkingSettings.GetListAll()
        If objList.Count > 0 Then
            prvGXBenchmarkingSettings.mobjBenchmarkingSettings = objList.Item(0)
            ' Assigning to the function name sets the return value, and the function ends with
            ' that value.
            GetRecord = objList.Item(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Replaces the cache without writing to the database; passing Nothing works the same as
    ''' ResetRecord.
    ''' </summary>
    Public Shared Sub SetRecord(obj As clsGXBenchmarkingSettings)
        prvGXBenchmarkingSettings.mobjBenchmarkingSettings = obj
    End Sub
    ''' <summary>
    ''' Always returns True; Update calls it after each save.
    ''' </summary>
    Public Shared Function ResetRecord() As Boolean
        prvGXBenchmarkingSettings.mobjBenchmarkingSettings = Nothing
        ResetRecord = True
    End Function
    ''' <summary>
    ''' Rows are added in reader order, so pass strOrderBy when the order matters.
    ''' </summary>
    Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXBenchmarkingSettings)
		Dim objMyCollection As New List(Of clsGXBenchmarkingSettings)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		While rdr.Read
			objMyCollection.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return objMyCollection
	End Function
    ''' <summary>
    ''' Same as GetList but limited to intRows rows through the TOP form of GetSelectString.
    ''' </summary>
    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXBenchmarkingSettings)
        Dim objMyCollection As New List(Of clsGXBenchmarkingSettings)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            objMyCollection.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return objMyCollection
    End Function
    Public Shared Function GetListAll() As List(Of clsGXBenchmarkingSettings)
		Return GetList(String.Empty, String.Empty)
	End Function
	''' <summary>
	''' Counts rows that refer to the given fiscal year, formatting the value with DbStringFK as
	''' Insert and Update do.
	''' </summary>
	Public Shared Function CountByProductionUnitCostingFiscalYearID(strProductionUnitCostingFiscalYearID As String) As Integer
        Return glbConnections.Connection.Count("[BenchmarkingSettings]", "[ProductionUnitCostingFiscalYearID] = " + DbStringFK(strProductionUnitCostingFiscalYearID))
    End Function
    Public Shared Function GetListByProductionUnitCostingFiscalYearID(strProductionUnitCostingFiscalYearID As String) As List(Of clsGXBenchmarkingSettings)
        Return GetList("[ProductionUnitCostingFiscalYearID] = " + DbStringFK(strProductionUnitCostingFiscalYearID), String.Empty)
    End Function
    ''' <summary>
    ''' Counts rows that refer to the given commodity, with the same DbStringFK formatting used when
    ''' the column is written.
    ''' </summary>
    Public Shared Function CountByCostOfProductionCommodityID(strCostOfProductionCommodityID As String) As Integer
        Return glbConnections.Connection.Count("[BenchmarkingSettings]", "[CostOfProductionCommodityID] = " + DbStringFK(strCostOfProductionCommodityID))
    End Function
    Public Shared Function GetListByCostOfProductionCommodityID(strCostOfProductionCommodityID As String) As List(Of clsGXBenchmarkingSettings)
        Return GetList("[CostOfProductionCommodityID] = " + DbStringFK(strCostOfProductionCommodityID), String.Empty)
    End Function
#End Region
End Class
End Namespace
