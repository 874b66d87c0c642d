''' <summary>
''' Reads and writes the BenchmarkingSettings table through SQL text run on
''' glbConnections.Connection, and keeps one clsGXBenchmarkingSettings in a shared field as the
''' cached settings record. GetRecord fills that cache from the first row GetListAll returns and
''' keeps serving it until Update or ResetRecord clears it, while GetRecordNoCache always queries.
''' All reads go through GetSelectString, whose 22-column order is the positional order MapToObject
''' reads. The Insert column and value lists and the Update SET list must name matching columns.
''' ProductionUnitCostingFiscalYearID and CostOfProductionCommodityID are formatted with DbStringFK
''' and each has its own Count and GetList filter.
''' </summary>
Friend Class prvGXBenchmarkingSettings

    ''' <summary>
    ''' Shared by all code that uses this class. Nothing means no record is loaded, either because
    ''' GetRecord has not run or because the table was empty when it last ran. Any other value is
    ''' returned by GetRecord without a query.
    ''' </summary>
    Private Shared mobjBenchmarkingSettings As clsGXBenchmarkingSettings = Nothing

    Public Shared Function Insert(ByRef obj As clsGXBenchmarkingSettings) As Integer

        ' Empty IDs get new GUIDs from the connection and stay on the object, so the caller can
        ' use obj.BenchmarkingSettingID afterwards. IDs that are already set are kept.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.BenchmarkingSettingID = String.Empty Then obj.BenchmarkingSettingID = glbConnections.Connection.GetGuid()

        Dim strSQL As String = "INSERT INTO [BenchmarkingSettings] ("

        ' The 22 column names below and the 22 entries in the value list must keep the same order,
        ' because they are matched by position.
        strSQL &= "[RowID]," &
            "[BenchmarkingSettingID]," &
            "[FinancialRatiosAccountingMethod]," &
            "[FinancialRatiosBalanceSource]," &
            "[FinancialRatiosEndDate]," &
            "[FinancialRatiosShowFiveYear]," &
            "[ProductionUnitCostingReportType]," &
            "[ProductionUnitCostingMethod]," &
            "[ProductionUnitCostingQuantity]," &
            "[ProductionUnitCostingQuantityLabel]," &
            "[ProductionUnitCostingShowFiveYear]," &
            "[ProductionUnitCostingFiscalYearID]," &
            "[AverageSalePriceStartDate]," &
            "[AverageSalePriceEndDate]," &
            "[AverageSalePriceShowZero]," &
            "[AverageSalePriceShowFiveYear]," &
            "[EfficiencyMeasuresShowFiveYear]," &
            "[EfficiencyMeasuresAccountingMethod]," &
            "[EfficiencyMeasuresShowChart]," &
            "[CostOfProductionCommodityID]," &
            "[CostOfProductionQuantity]," &
            "[CostOfProductionCropYear]) " &
            "VALUES ("

        strSQL &= utlData.DbString(obj.RowID) & "," &
            utlData.DbString(obj.BenchmarkingSettingID) & "," &
            utlData.DbString(obj.FinancialRatiosAccountingMethod) & "," &
            utlData.DbString(obj.FinancialRatiosBalanceSource) & "," &
            utlData.DbString(obj.FinancialRatiosEndDate) & "," &
            utlData.DbString(obj.FinancialRatiosShowFiveYear) & "," &
            utlData.DbString(obj.ProductionUnitCostingReportType) & "," &
            utlData.DbString(obj.ProductionUnitCostingMethod) & "," &
            utlData.DbString(obj.ProductionUnitCostingQuantity) & "," &
            utlData.DbString(obj.ProductionUnitCostingQuantityLabel) & "," &
            utlData.DbString(obj.ProductionUnitCostingShowFiveYear) & "," &
            utlData.DbStringFK(obj.ProductionUnitCostingFiscalYearID) & "," &
            utlData.DbString(obj.AverageSalePriceStartDate) & "," &
            utlData.DbString(obj.AverageSalePriceEndDate) & "," &
            utlData.DbString(obj.AverageSalePriceShowZero) & "," &
            utlData.DbString(obj.AverageSalePriceShowFiveYear) & "," &
            utlData.DbString(obj.EfficiencyMeasuresShowFiveYear) & "," &
            utlData.DbString(obj.EfficiencyMeasuresAccountingMethod) & "," &
            utlData.DbString(obj.EfficiencyMeasuresShowChart) & "," &
            utlData.DbStringFK(obj.CostOfProductionCommodityID) & "," &
            utlData.DbString(obj.CostOfProductionQuantity) & "," &
            utlData.DbString(obj.CostOfProductionCropYear) & ");"

        ' Insert does not touch mobjBenchmarkingSettings, so a record already cached by GetRecord
        ' keeps being returned after this row is added.
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    ''' <summary>
    ''' Rewrites the 20 setting columns of the row whose BenchmarkingSettingID matches obj, and
    ''' leaves RowID and BenchmarkingSettingID as stored.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXBenchmarkingSettings) As Integer

        Dim intReturnVal As Integer
        Dim strSQL As String = "UPDATE [BenchmarkingSettings] SET "

        strSQL &= "[FinancialRatiosAccountingMethod] = " & utlData.DbString(obj.FinancialRatiosAccountingMethod) & "," &
            "[FinancialRatiosBalanceSource] = " & utlData.DbString(obj.FinancialRatiosBalanceSource) & "," &
            "[FinancialRatiosEndDate] = " & utlData.DbString(obj.FinancialRatiosEndDate) & "," &
            "[FinancialRatiosShowFiveYear] = " & utlData.DbString(obj.FinancialRatiosShowFiveYear) & "," &
            "[ProductionUnitCostingReportType] = " & utlData.DbString(obj.ProductionUnitCostingReportType) & "," &
            "[ProductionUnitCostingMethod] = " & utlData.DbString(obj.ProductionUnitCostingMethod) & "," &
            "[ProductionUnitCostingQuantity] = " & utlData.DbString(obj.ProductionUnitCostingQuantity) & "," &
            "[ProductionUnitCostingQuantityLabel] = " & utlData.DbString(obj.ProductionUnitCostingQuantityLabel) & "," &
            "[ProductionUnitCostingShowFiveYear] = " & utlData.DbString(obj.ProductionUnitCostingShowFiveYear) & "," &
            "[ProductionUnitCostingFiscalYearID] = " & utlData.DbStringFK(obj.ProductionUnitCostingFiscalYearID) & "," &
            "[AverageSalePriceStartDate] = " & utlData.DbString(obj.AverageSalePriceStartDate) & "," &
            "[AverageSalePriceEndDate] = " & utlData.DbString(obj.AverageSalePriceEndDate) & "," &
            "[AverageSalePriceShowZero] = " & utlData.DbString(obj.AverageSalePriceShowZero) & "," &
            "[AverageSalePriceShowFiveYear] = " & utlData.DbString(obj.AverageSalePriceShowFiveYear) & "," &
            "[EfficiencyMeasuresShowFiveYear] = " & utlData.DbString(obj.EfficiencyMeasuresShowFiveYear) & "," &
            "[EfficiencyMeasuresAccountingMethod] = " & utlData.DbString(obj.EfficiencyMeasuresAccountingMethod) & "," &
            "[EfficiencyMeasuresShowChart] = " & utlData.DbString(obj.EfficiencyMeasuresShowChart) & "," &
            "[CostOfProductionCommodityID] = " & utlData.DbStringFK(obj.CostOfProductionCommodityID) & "," &
            "[CostOfProductionQuantity] = " & utlData.DbString(obj.CostOfProductionQuantity) & "," &
            "[CostOfProductionCropYear] = " & utlData.DbString(obj.CostOfProductionCropYear)

        strSQL &= GetPkWhereClause(obj)

        intReturnVal = glbConnections.Connection.Execute(strSQL)
        ' ResetRecord runs after Execute returns, whatever count it returned, so the next
        ' GetRecord reloads from the table rather than returning the object cached before this
        ' write. If Execute throws, the cache is left as it was.
        ResetRecord()
        Return intReturnVal
    End Function

    ''' <summary>
    ''' Replaces the 7-character "SELECT " prefix of the full query with "SELECT TOP(" +
    ''' DbString(intRows) + ") ". This relies on the two-argument overload always starting with that
    ''' prefix.
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function
    ''' <summary>
    ''' strWhere and strOrderBy are SQL fragments inserted as they are, and a Nothing or empty value
    ''' (Len 0) drops its clause. The 22 columns listed here fix the ordinals 0 to 21 used by
    ''' MapToObject.
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String

        Dim strSQL As String = "SELECT "

        strSQL &= "[RowID], [BenchmarkingSettingID], [FinancialRatiosAccountingMethod], [FinancialRatiosBalanceSource], [FinancialRatiosEndDate], [FinancialRatiosShowFiveYear], [ProductionUnitCostingReportType], [ProductionUnitCostingMethod], [ProductionUnitCostingQuantity], [ProductionUnitCostingQuantityLabel], [ProductionUnitCostingShowFiveYear], [ProductionUnitCostingFiscalYearID], [AverageSalePriceStartDate], [AverageSalePriceEndDate], [AverageSalePriceShowZero], [AverageSalePriceShowFiveYear], [EfficiencyMeasuresShowFiveYear], [EfficiencyMeasuresAccountingMethod], [EfficiencyMeasuresShowChart], [CostOfProductionCommodityID], [CostOfProductionQuantity], [CostOfProductionCropYear] "

        strSQL &= "FROM [BenchmarkingSettings]"

        If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy

        Return strSQL

    End Function

    ''' <summary>
    ''' True for one or more matching rows, whereas ExistsByRowID is True only when exactly one row
    ''' matches.
    ''' </summary>
    Public Shared Function Exists(strBenchmarkingSettingID As String) As Boolean

        Dim strWhere As String = String.Empty

        strWhere = "[BenchmarkingSettingID] = " & utlData.DbString(strBenchmarkingSettingID)

        Return (Count(strWhere) > 0)
    End Function
    Public Shared Function ExistsByRowID(strRowID As String) As Boolean
        Return (glbConnections.Connection.Count("[BenchmarkingSettings]",
            "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
    End Function

    Public Shared Function Count(strWhere As String) As Integer
        Return glbConnections.Connection.Count("[BenchmarkingSettings]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXBenchmarkingSettings) As String

        Return " WHERE " &
               "[BenchmarkingSettingID] = " & utlData.DbString(obj.BenchmarkingSettingID)

    End Function

    ''' <summary>
    ''' Returns an open reader that the caller must Read through and Close, as GetList and
    ''' GetTopList do.
    ''' </summary>
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)

        Return glbConnections.Connection.GetDataReader(strSQL)

    End Function
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy, intRows)

        Return glbConnections.Connection.GetDataReader(strSQL)

    End Function
    Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As System.Data.DataSet
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)

        Return glbConnections.Connection.GetDataset(strSQL)

    End Function

    ''' <summary>
    ''' Fills the object by position in the column order of GetSelectString, so adding or moving a
    ''' column there requires the same change here. The reader must already be positioned on a row
    ''' by Read.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBenchmarkingSettings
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
    ''' Always queries and takes the first row of GetListAll, a query with no ORDER BY, so with
    ''' several rows the choice depends on the database. It neither reads nor fills the cache, and
    ''' an empty table gives Nothing.
    ''' </summary>
    Public Shared Function GetRecordNoCache() As clsGXBenchmarkingSettings
        Dim lstObjs As List(Of clsGXBenchmarkingSettings) = GetListAll()

        If lstObjs.Count > 0 Then
            Return lstObjs(0)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns the cached object when there is one. Otherwise it reads the whole table, caches the
    ''' first row and returns it. An empty table caches nothing, so every later call queries again
    ''' until a row exists.
    ''' </summary>
    Public Shared Function GetRecord() As clsGXBenchmarkingSettings
        Dim lstObjs As List(Of clsGXBenchmarkingSettings)
        If mobjBenchmarkingSettings IsNot Nothing Then
            Return mobjBenchmarkingSettings
        Else
            lstObjs = GetListAll()
            If lstObjs.Count > 0 Then
                mobjBenchmarkingSettings = lstObjs(0)
                Return lstObjs(0)
            Else
                Return Nothing
            End If
        End If
    End Function
    ''' <summary>
    ''' Replaces the cache without writing anything to the database. Later GetRecord calls hand out
    ''' this same reference, or reload from the table if obj is Nothing.
    ''' </summary>
    Public Shared Sub SetRecord(obj As clsGXBenchmarkingSettings)
        mobjBenchmarkingSettings = obj
    End Sub
    ''' <summary>
    ''' Clears the cache so the next GetRecord queries the table, and always returns True.
    ''' </summary>
    Public Shared Function ResetRecord() As Boolean
        mobjBenchmarkingSettings = Nothing
        Return True
    End Function

    ''' <summary>
    ''' Reads every matching row into a new list, which is empty when nothing matches, and then
    ''' closes the reader. GetListAll calls this with empty filter and order, which drops both
    ''' clauses.
    ''' </summary>
    Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXBenchmarkingSettings)
        Dim lstReturnVal As New List(Of clsGXBenchmarkingSettings)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read()
            lstReturnVal.Add(prvGXBenchmarkingSettings.MapToObject(rdr))
        End While

        rdr.Close()

        Return lstReturnVal

    End Function
    ''' <summary>
    ''' Same as GetList, but capped at intRows rows through the TOP form of the select.
    ''' </summary>
    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXBenchmarkingSettings)
        Dim lstReturnVal As New List(Of clsGXBenchmarkingSettings)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        While rdr.Read()
            lstReturnVal.Add(prvGXBenchmarkingSettings.MapToObject(rdr))
        End While

        rdr.Close()

        Return lstReturnVal

    End Function
    Public Shared Function GetListAll() As List(Of clsGXBenchmarkingSettings)
        Return GetList("", "")
    End Function

    ''' <summary>
    ''' Counts and lists rows referencing one fiscal year, formatting the filter with DbStringFK as
    ''' Insert and Update do for this column.
    ''' </summary>
    Public Shared Function CountByProductionUnitCostingFiscalYearID(strProductionUnitCostingFiscalYearID As String) As Integer
        Return glbConnections.Connection.Count("[BenchmarkingSettings]",
            "[ProductionUnitCostingFiscalYearID] = " & utlData.DbStringFK(strProductionUnitCostingFiscalYearID))
    End Function
    Public Shared Function GetListByProductionUnitCostingFiscalYearID(strProductionUnitCostingFiscalYearID As String) As List(Of clsGXBenchmarkingSettings)
        Return GetList("[ProductionUnitCostingFiscalYearID] = " & utlData.DbStringFK(strProductionUnitCostingFiscalYearID), "")
    End Function

    ''' <summary>
    ''' The same pair of filters for CostOfProductionCommodityID, also formatted with DbStringFK.
    ''' </summary>
    Public Shared Function CountByCostOfProductionCommodityID(strCostOfProductionCommodityID As String) As Integer
        Return glbConnections.Connection.Count("[BenchmarkingSettings]",
            "[CostOfProductionCommodityID] = " & utlData.DbStringFK(strCostOfProductionCommodityID))
    End Function
    Public Shared Function GetListByCostOfProductionCommodityID(strCostOfProductionCommodityID As String) As List(Of clsGXBenchmarkingSettings)
        Return GetList("[CostOfProductionCommodityID] = " & utlData.DbStringFK(strCostOfProductionCommodityID), "")
    End Function

End Class
