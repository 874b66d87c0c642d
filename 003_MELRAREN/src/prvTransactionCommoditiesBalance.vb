''' <summary>
''' Reads transaction detail lines as clsTransactionCommoditiesBalance objects in two query shapes:
''' expense lines on accounts numbered 500000 to 599999 with their summed commodity expense amounts,
''' and inventory lines with their summed commodity production quantities. Each public method builds
''' a WHERE fragment (fiscal-year date range, transaction type, or a transaction or detail ID) and
''' passes it to GetSqlExpense or GetSqlProduction. It then opens a reader on
''' glbConnections.Connection and reads it directly or through GetDictionary. Every row passes
''' through MapToObject, which maps fifteen columns by position and applies the sign rule, and
''' dictionary results are keyed by TransactionDetailID.
''' </summary>
Friend Class prvTransactionCommoditiesBalance

    ''' <summary>
    ''' Returns Nothing when no row matches the detail ID. Because the expense query groups only on
    ''' detail-level columns, at most one row per detail is expected, and the loop keeps whichever
    ''' it reads last.
    ''' </summary>
    Public Shared Function GetExpenseByKey(ByVal strTransactionDetailID As String) As clsTransactionCommoditiesBalance
        Dim dr As clsDbReader
        Dim obj As clsTransactionCommoditiesBalance = Nothing
        ' The ID is quoted through utlData.DbString before it is placed in the SQL text, because
        ' GetSqlExpense appends its WHERE fragment verbatim.
        dr = glbConnections.Connection.GetDataReader(GetSqlExpense("[TransactionDetails].[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID)))
        While dr.Read
            obj = MapToObject(dr)
        End While
        dr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' Looks up the fiscal year and turns its begin and end into an inclusive BETWEEN on
    ''' TransactionDate, so a transaction dated exactly on FiscalYearBegin or FiscalYearEnd is
    ''' included.
    ''' </summary>
    Private Shared Function GetFiscalYearWhere(ByVal strFiscalYearID As String) As String
        With mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
            Return "[Transactions].[TransactionDate] BETWEEN " & utlData.DbString(.FiscalYearBegin) & " AND " & utlData.DbString(.FiscalYearEnd) & ""
        End With
    End Function

    ''' <summary>
    ''' Returns all expense lines dated within the fiscal year, one entry per TransactionDetailID.
    ''' </summary>
    Public Shared Function GetDictionaryExpense(ByVal strFiscalYearID As String) As Dictionary(Of String, clsTransactionCommoditiesBalance)
        Dim strSqlWhere As String = GetFiscalYearWhere(strFiscalYearID)
        Dim dr As clsDbReader = glbConnections.Connection.GetDataReader(GetSqlExpense(strSqlWhere))
        Return GetDictionary(dr)
    End Function

    Public Shared Function GetDictionaryExpenseByTransactionType(ByVal strFiscalYearID As String, strTransactionType As String) As Dictionary(Of String, clsTransactionCommoditiesBalance)
        Dim strSqlWhere As String = GetFiscalYearWhere(strFiscalYearID)
        ' The type filter is ANDed onto the date range here, and GetSqlExpense adds its own
        ' leading AND before the combined fragment.
        Dim dr As clsDbReader = glbConnections.Connection.GetDataReader(GetSqlExpense(strSqlWhere & " AND [Transactions].[TransactionType] = " & utlData.DbString(strTransactionType)))
        Return GetDictionary(dr)
    End Function

    Public Shared Function GetDictionaryExpenseByTransactionID(ByVal strTransactionID As String) As Dictionary(Of String, clsTransactionCommoditiesBalance)
        Dim dr As clsDbReader = glbConnections.Connection.GetDataReader(GetSqlExpense("[Transactions].[TransactionID] = " & utlData.DbString(strTransactionID)))
        Return GetDictionary(dr)
    End Function

    ''' <summary>
    ''' Builds the expense query. strWhere is appended raw after the fixed conditions, so any value
    ''' in it must already be quoted through DbString; an empty string adds no extra filter.
    ''' </summary>
    Private Shared Function GetSqlExpense(ByVal strWhere As String) As String
        Dim strSql As String = String.Empty

        strSql = "SELECT "
        strSql &= "    TransactionDetails.TransactionID, "
        strSql &= "    TransactionDetails.TransactionDetailID, "
        strSql &= "    Transactions.TransactionDate, "
        strSql &= "    Transactions.AuditNumber, "
        strSql &= "    Transactions.Reference, "
        strSql &= "    TransactionDetails.Description, "
        strSql &= "    TransactionDetails.TransactionDetailType, "
        strSql &= "    TransactionDetails.AccountID, "
        strSql &= "    Accounts.AccountNumber, "
        strSql &= "    TransactionDetails.[Column], "
        strSql &= "    TransactionDetails.Amount, "
        strSql &= "    TransactionDetails.Quantity, "
        strSql &= "    TransactionDetails.QuantityLabel, "
        ' An empty literal fills position 13 so both queries share the column layout that
        ' MapToObject reads by index; expense rows therefore carry an empty CommodityId.
        strSql &= "    '', " ' CommodityId
        ' The LEFT JOIN keeps detail lines that have no commodity expense rows, and for those
        ' lines the sum comes back NULL instead of zero.
        strSql &= "    SUM(TransactionCommoditiesExpense.Amount) AS CommodityBalance "
        strSql &= "FROM "
        strSql &= "    Transactions "
        strSql &= "    JOIN TransactionDetails                 ON Transactions.TransactionID = TransactionDetails.TransactionID "
        strSql &= "    JOIN Accounts                           ON TransactionDetails.AccountID = Accounts.AccountID "
        strSql &= "    LEFT JOIN TransactionCommoditiesExpense ON TransactionDetails.TransactionDetailID  = TransactionCommoditiesExpense.TransactionDetailID "
        strSql &= "WHERE "
        ' Drops opening-balance transactions unless their type is "O". For example, type "J" with
        ' IsOpeningBalance true is excluded, while type "O" with it true is kept, and any type
        ' with it false is kept.
        strSql &= "    NOT ([Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
        strSql &= "         [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & ") AND "
        ' Transactions that carry a TransactionIDBeingReversed value are left out.
        strSql &= "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        strSql &= "    [Accounts].[AccountNumber] BETWEEN " & utlData.DbString(500000) & " AND " & utlData.DbString(599999) & " "
        If strWhere <> String.Empty Then
            strSql &= " AND " & strWhere & " "
        End If
        ' The GROUP BY names every non-aggregated selected column plus DetailRowOrder, which ORDER
        ' BY needs. This yields exactly one row per detail line, with the commodity amounts
        ' summed.
        strSql &= "GROUP BY "
        strSql &= "    TransactionDetails.TransactionID, "
        strSql &= "    TransactionDetails.TransactionDetailID, "
        strSql &= "    TransactionDetails.DetailRowOrder, "
        strSql &= "    Transactions.TransactionDate, "
        strSql &= "    Transactions.AuditNumber, "
        strSql &= "    Transactions.Reference, "
        strSql &= "    TransactionDetails.Description, "
        strSql &= "    TransactionDetails.TransactionDetailType, "
        strSql &= "    TransactionDetails.AccountID, "
        strSql &= "    Accounts.AccountNumber, "
        strSql &= "    TransactionDetails.[Column], "
        strSql &= "    TransactionDetails.Amount, "
        strSql &= "    TransactionDetails.Quantity, "
        strSql &= "    TransactionDetails.QuantityLabel "
        strSql &= "ORDER BY "
        strSql &= "    Transactions.TransactionDate, "
        strSql &= "    Transactions.AuditNumber, "
        strSql &= "    TransactionDetails.DetailRowOrder "
        Return strSql
    End Function

    ''' <summary>
    ''' Production counterpart of GetDictionaryExpense, using the same fiscal-year date range.
    ''' </summary>
    Public Shared Function GetDictionaryProduction(ByVal strFiscalYearID As String) As Dictionary(Of String, clsTransactionCommoditiesBalance)
        Dim strSqlWhere As String = GetFiscalYearWhere(strFiscalYearID)
        Dim dr As clsDbReader = glbConnections.Connection.GetDataReader(GetSqlProduction(strSqlWhere))
        Return GetDictionary(dr)
    End Function

    Public Shared Function GetDictionaryProductionByTransactionID(ByVal strTransactionID As String) As Dictionary(Of String, clsTransactionCommoditiesBalance)
        Dim dr As clsDbReader = glbConnections.Connection.GetDataReader(GetSqlProduction("[Transactions].[TransactionID] = " & utlData.DbString(strTransactionID)))
        Return GetDictionary(dr)
    End Function

    ''' <summary>
    ''' Builds the production query. It has the same column layout and fixed exclusions as
    ''' GetSqlExpense, but without the account-number range, and adds a detail and inventory type
    ''' filter.
    ''' </summary>
    Private Shared Function GetSqlProduction(ByVal strWhere As String) As String
        Dim strSql As String = String.Empty
        Dim strSort As String = String.Empty

        strSql = "SELECT "
        strSql &= "    TransactionDetails.TransactionID, "
        strSql &= "    TransactionDetails.TransactionDetailID, "
        strSql &= "    Transactions.TransactionDate, "
        strSql &= "    Transactions.AuditNumber, "
        strSql &= "    Transactions.Reference, "
        strSql &= "    TransactionDetails.Description, "
        strSql &= "    TransactionDetails.TransactionDetailType, "
        strSql &= "    TransactionDetails.AccountID, "
        strSql &= "    Accounts.AccountNumber, "
        strSql &= "    TransactionDetails.[Column], "
        strSql &= "    TransactionDetails.Amount, "
        strSql &= "    TransactionDetails.Quantity, "
        strSql &= "    TransactionDetails.QuantityLabel, "
        ' Unlike the expense query, CommodityId is a real column here and is grouped on, so a
        ' detail split across several commodities yields one row per commodity.
        strSql &= "    TransactionCommoditiesProduction.CommodityId, "
        strSql &= "    SUM(TransactionCommoditiesProduction.Quantity) AS CommodityBalance "
        strSql &= "FROM "
        strSql &= "    Transactions "
        strSql &= "    JOIN TransactionDetails                    ON Transactions.TransactionID = TransactionDetails.TransactionID "
        strSql &= "    JOIN Accounts                              ON TransactionDetails.AccountID = Accounts.AccountID "
        strSql &= "    LEFT JOIN TransactionCommoditiesProduction ON TransactionDetails.TransactionDetailID  = TransactionCommoditiesProduction.TransactionDetailID "
        strSql &= "WHERE "
        strSql &= "    NOT ([Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
        strSql &= "         [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & ") AND "
        strSql &= "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        ' Only details of type "V" whose InventoryTransactionType is H, P, B or D are read.
        strSql &= "    TransactionDetails.TransactionDetailType = " & utlData.DbString("V") & " AND "
        strSql &= "   (TransactionDetails.InventoryTransactionType = " & utlData.DbString("H") & " OR "
        strSql &= "    TransactionDetails.InventoryTransactionType = " & utlData.DbString("P") & " OR "
        strSql &= "    TransactionDetails.InventoryTransactionType = " & utlData.DbString("B") & " OR "
        strSql &= "    TransactionDetails.InventoryTransactionType = " & utlData.DbString("D") & ") "
        If strWhere <> String.Empty Then
            strSql &= " AND " & strWhere & " "
        End If
        strSql &= "GROUP BY "
        strSql &= "    TransactionDetails.TransactionID, "
        strSql &= "    TransactionDetails.TransactionDetailID, "
        strSql &= "    TransactionDetails.DetailRowOrder, "
        strSql &= "    Transactions.TransactionDate, "
        strSql &= "    Transactions.AuditNumber, "
        strSql &= "    Transactions.Reference, "
        strSql &= "    TransactionDetails.Description, "
        strSql &= "    TransactionDetails.TransactionDetailType, "
        strSql &= "    TransactionDetails.AccountID, "
        strSql &= "    Accounts.AccountNumber, "
        strSql &= "    TransactionDetails.[Column], "
        strSql &= "    TransactionDetails.Amount, "
        strSql &= "    TransactionDetails.Quantity, "
        strSql &= "    TransactionDetails.QuantityLabel, "
        ' Grouping on CommodityId sums quantities per commodity within a line instead of across
        ' the whole line.
        strSql &= "    TransactionCommoditiesProduction.CommodityId "
        strSql &= "ORDER BY "
        strSql &= "    Transactions.TransactionDate, "
        strSql &= "    Transactions.AuditNumber, "
        strSql &= "    TransactionDetails.DetailRowOrder "
        Return strSql
    End Function

    ''' <summary>
    ''' Reads the reader to its end, closes it, and returns the entries keyed by
    ''' TransactionDetailID. An empty result gives an empty dictionary, not Nothing.
    ''' </summary>
    Private Shared Function GetDictionary(ByRef dr As clsDbReader) As Dictionary(Of String, clsTransactionCommoditiesBalance)
        Dim obj As clsTransactionCommoditiesBalance
        Dim dict As New Dictionary(Of String, clsTransactionCommoditiesBalance)
        While dr.Read
            obj = MapToObject(dr)
            ' A line carrying several commodities comes back once per commodity; the last one read
            ' is kept, as GetExpenseByKey keeps it.
            dict(obj.TransactionDetailID) = obj
        End While
        dr.Close()
        Return dict
    End Function

    ''' <summary>
    ''' Reads columns 0 to 14 by position, so a column added or moved in GetSqlExpense or
    ''' GetSqlProduction must be moved here too, and both queries must keep the same order.
    ''' </summary>
    Private Shared Function MapToObject(ByRef rdr As clsDbReader) As clsTransactionCommoditiesBalance
        Dim obj As New clsTransactionCommoditiesBalance
        With obj
            rdr.MapValue(.TransactionID, 0)
            rdr.MapValue(.TransactionDetailID, 1)
            rdr.MapValue(.TransactionDate, 2)
            rdr.MapValue(.AuditNumber, 3)
            rdr.MapValue(.Reference, 4)
            rdr.MapValue(.Description, 5)
            rdr.MapValue(.TransactionDetailType, 6)
            rdr.MapValue(.AccountID, 7)
            rdr.MapValue(.AccountNumber, 8)
            rdr.MapValue(.Column, 9)
            rdr.MapValue(.Amount, 10)
            rdr.MapValue(.Quantity, 11)
            rdr.MapValue(.QuantityLabel, 12)
            rdr.MapValue(.CommodityId, 13)
            rdr.MapValue(.CommodityBalance, 14)
        End With

        ' Flip sign as necessary...
        With obj
            ' When the line's column differs from its account's default column, Amount and
            ' Quantity are negated. For example, Amount 100 and Quantity 5 become -100 and -5,
            ' while CommodityBalance keeps the sign it came with from the query.
            If mgrGXAccounts.GetDefaultColumnForAccountNumber(.AccountNumber) <> .Column Then
                .Amount = -.Amount
                .Quantity = -.Quantity
            End If
        End With

        Return obj
    End Function

End Class
