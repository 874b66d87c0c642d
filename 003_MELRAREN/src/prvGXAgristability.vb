''' <summary>
''' Produces AgriStability report rows by summing signed quantities and amounts from
''' TransactionDetails within a fiscal year. Rows are grouped by commodity, or by account for
''' details that carry no commodity. Each public loader picks one SQL builder and passes its text to
''' LoadList, which appends one clsGXAgristabilityReport per result row to the caller's list. The
''' overloads taking bResale keep only accounts listed in AgriStabilityPEIResaleAccounts, or only
''' those not listed. Every query returns ten columns in the order MapToObject reads them.
''' </summary>
Friend Class prvGXAgristability

    Public Sub LoadListAgristability(ByRef lstData As List(Of clsGXAgristabilityReport),
                                     objFiscalYears As clsGXFiscalYears)

        ' Uses the commodity query without the resale condition, so accounts are not filtered by
        ' AgriStabilityPEIResaleAccounts.
        LoadList(lstData, GetCAISSql(objFiscalYears))
    End Sub
    Public Sub LoadListOther(ByRef lstData As List(Of clsGXAgristabilityReport),
                             objFiscalYears As clsGXFiscalYears)

        LoadList(lstData, GetOtherSql(objFiscalYears))
    End Sub
    Public Sub LoadListCAIS(ByRef lstData As List(Of clsGXAgristabilityReport),
                            bResale As Boolean,
                            objFiscalYears As clsGXFiscalYears)

        LoadList(lstData, GetCAISSql(bResale, objFiscalYears))
    End Sub

    Public Sub LoadListOther(ByRef lstData As List(Of clsGXAgristabilityReport),
                             bResale As Boolean,
                             objFiscalYears As clsGXFiscalYears)

        LoadList(lstData, GetOtherSql(bResale, objFiscalYears))
    End Sub

    Public Sub LoadListCAISPEIInputs(ByRef lst As List(Of clsGXAgristabilityReport),
                                     objFiscalYears As clsGXFiscalYears)

        LoadList(lst, GetCAISSqlPEIInputs(objFiscalYears))
    End Sub


    Public Sub LoadListOtherPEIInputs(ByRef lstData As List(Of clsGXAgristabilityReport),
                                      objFiscalYears As clsGXFiscalYears)

        LoadList(lstData, GetOtherSql(objFiscalYears))
    End Sub

    ''' <summary>
    ''' Appends to lstData without clearing it, so several loads into one list accumulate. Rows keep
    ''' the ORDER BY of the query that produced them.
    ''' </summary>
    Private Sub LoadList(ByRef lstData As List(Of clsGXAgristabilityReport), ByVal sSql As String)

        Dim rdr As clsDbReader

        ' Get the data reader.
        rdr = glbConnections.Connection.GetDataReader(sSql)

        ' Load objects from the reader until no more.
        Do While rdr.Read

            ' Map the data reader onto an object.
            Dim obj As clsGXAgristabilityReport = MapToObject(rdr)

            ' Add it to the list of objects.
            lstData.Add(obj)

        Loop

        ' Close the reader.
        rdr.Close()
    End Sub

    Private Function GetCAISSql(ByVal objFiscalYear As clsGXFiscalYears) As String
        Dim strSQL As String

        strSQL = "Select "
        strSQL = strSQL & "	A.AgriStabilityCommodityType,"
        strSQL = strSQL & "	AG.AgristabilityCommodityID,"
        strSQL = strSQL & "	TD.InventoryTransactionType, "
        ' Rows are grouped per commodity, not per account. The account ID and number are therefore
        ' the smallest values among the contributing accounts, with the ID converted to a
        ' 36-character string before Min is taken.
        strSQL = strSQL & "	Min(Convert(nvarchar(36),A.AccountID)) As FirstOfAccountNumberID,"
        strSQL = strSQL & "	Min(A.AccountNumber) As FirstOfAccountNumber,"
        strSQL = strSQL & "	Min(AG.Description) As FirstOfDescription,"
        strSQL = strSQL & "	Min(A.QuantityLabel) As FirstOfQuantityLabel,"
        strSQL = strSQL & "	Min(AG.AgristabilityCode) As FirstOfCode,"
        ' Details whose [Column] is 'C' count negatively and all others positively. For example,
        ' quantities 10 and 4, with the 4 in column 'C', sum to 10 - 4 = 6; the amount is summed
        ' the same way.
        strSQL = strSQL & "	Sum((Case When [Column] = 'C' Then -1 Else 1 End)*[Quantity]) AS AdjustedQuantity ,"
        strSQL = strSQL & "	Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Amount]) AS AdjustedAmount "
        strSQL = strSQL & "	From AgriStabilityCommodities AG"
        strSQL = strSQL & "	join TransactionDetails TD"
        strSQL = strSQL & "	    On TD.AgristabilityCommodityID = AG.AgristabilityCommodityID"
        strSQL = strSQL & "	join Accounts A"
        strSQL = strSQL & "	on A.AccountID = TD.AccountID"
        strSQL = strSQL & "	left join Transactions T"
        strSQL = strSQL & "	    On T.TransactionID = TD.TransactionID"
        ' Only details with no TransactionDetailIDBeingReversed value are summed, and type 'V'
        ' details on opening-balance transactions are left out.
        strSQL = strSQL & "	        Where(TransactionDetailIDBeingReversed Is null)"
        strSQL = strSQL & "	AND Not (TD.TransactionDetailType = 'V' AND T.IsOpeningBalance = 1)"
        strSQL = strSQL & "   AND A.AgriStabilityCommodityType IS NOT NULL "
        ' Both fiscal-year bounds are inclusive. Because the date test is on T, a detail needs a
        ' matching Transactions row to be counted, even though the join is a left join.
        strSQL = strSQL & "   And T.TransactionDate >= " & utlData.DbString(objFiscalYear.FiscalYearBegin) & " And T.TransactionDate <= " & utlData.DbString(objFiscalYear.FiscalYearEnd) & " "
        ' Grouping and ordering use the same three columns, giving one row per commodity type,
        ' commodity and inventory transaction type.
        strSQL = strSQL & "	Group By A.AgriStabilityCommodityType, AG.AgristabilityCommodityID, InventoryTransactionType "
        strSQL = strSQL & "	Order By A.AgriStabilityCommodityType, AG.AgristabilityCommodityID, InventoryTransactionType "

        Return strSQL
    End Function
    Private Function GetCAISSql(ByVal bResale As Boolean, ByVal objFiscalYear As clsGXFiscalYears) As String
        Dim strSQL As String

        strSQL = "Select "
        strSQL = strSQL & "	A.AgriStabilityCommodityType,"
        strSQL = strSQL & "	AG.AgristabilityCommodityID,"
        strSQL = strSQL & "	TD.InventoryTransactionType, "
        strSQL = strSQL & "	Min(Convert(nvarchar(36),A.AccountID)) As FirstOfAccountNumberID,"
        strSQL = strSQL & "	Min(A.AccountNumber) As FirstOfAccountNumber,"
        strSQL = strSQL & "	Min(AG.Description) As FirstOfDescription,"
        strSQL = strSQL & "	Min(A.QuantityLabel) As FirstOfQuantityLabel,"
        strSQL = strSQL & "	Min(AG.AgristabilityCode) As FirstOfCode,"
        strSQL = strSQL & "	Sum((Case When [Column] = 'C' Then -1 Else 1 End)*[Quantity]) AS AdjustedQuantity ,"
        strSQL = strSQL & "	Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Amount]) AS AdjustedAmount "
        strSQL = strSQL & "	From AgriStabilityCommodities AG"
        strSQL = strSQL & "	join TransactionDetails TD"
        strSQL = strSQL & "	    On TD.AgristabilityCommodityID = AG.AgristabilityCommodityID"
        strSQL = strSQL & "	join Accounts A"
        strSQL = strSQL & "	on A.AccountID = TD.AccountID"
        strSQL = strSQL & "	left join Transactions T"
        strSQL = strSQL & "	    On T.TransactioNID = TD.TransactionID"
        strSQL = strSQL & "	        Where(TransactionDetailIDBeingReversed Is null)"
        strSQL = strSQL & "	AND Not (TD.TransactionDetailType = 'V' AND T.IsOpeningBalance = 1)"
        strSQL = strSQL & "   AND A.AgriStabilityCommodityType IS NOT NULL "
        ' True keeps only accounts listed in AgriStabilityPEIResaleAccounts, and False keeps only
        ' accounts not listed. The rest matches the one-argument GetCAISSql.
        If bResale = True Then
            strSQL = strSQL & "   And A.AccountID in (select AccountID From AgriStabilityPEIResaleAccounts) "
        Else
            strSQL = strSQL & "   And A.AccountID Not in (select AccountID From AgriStabilityPEIResaleAccounts) "
        End If

        strSQL = strSQL & "   And T.TransactionDate >= " & utlData.DbString(objFiscalYear.FiscalYearBegin) & " And T.TransactionDate <= " & utlData.DbString(objFiscalYear.FiscalYearEnd) & " "
        strSQL = strSQL & "	Group By A.AgriStabilityCommodityType, AG.AgristabilityCommodityID, InventoryTransactionType "
        strSQL = strSQL & "	Order By A.AgriStabilityCommodityType, AG.AgristabilityCommodityID, InventoryTransactionType "

        Return strSQL
    End Function
    Private Function GetOtherSql(ByVal objFiscalYear As clsGXFiscalYears) As String
        Dim strSQL As String

        strSQL = "Select "
        strSQL = strSQL & "	A.AgriStabilityCommodityType,"
        ' Column 1 is null and column 7 is an empty string, so these commodity-less rows keep the
        ' ten-column layout MapToObject expects.
        strSQL = strSQL & "	null as AgristabilityCommodityID,"
        strSQL = strSQL & "	TD.InventoryTransactionType, "
        strSQL = strSQL & "	A.AccountID,"
        strSQL = strSQL & "	A.AccountNumber,"
        strSQL = strSQL & "	Min(A.Description) As FirstOfDescription,"
        strSQL = strSQL & "	Min(A.QuantityLabel) As FirstOfQuantityLabel,"
        strSQL = strSQL & "	'' As FirstOfCode,"
        strSQL = strSQL & "	Sum((Case When [Column] = 'C' Then -1 Else 1 End)*[Quantity]) AS AdjustedQuantity ,"
        strSQL = strSQL & "	Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Amount]) AS AdjustedAmount "
        strSQL = strSQL & "	From TransactionDetails TD"
        strSQL = strSQL & "	join Accounts A"
        strSQL = strSQL & "	on A.AccountID = TD.AccountID"
        strSQL = strSQL & "	left join Transactions T"
        strSQL = strSQL & "	    On T.TransactioNID = TD.TransactionID"
        strSQL = strSQL & "	        Where(TransactionDetailIDBeingReversed Is null)"
        strSQL = strSQL & "	AND Not (TD.TransactionDetailType = 'V' AND T.IsOpeningBalance = 1)"
        ' Only details with an inventory transaction type and no commodity are taken, which are
        ' the details the commodity queries cannot join to AgriStabilityCommodities.
        strSQL = strSQL & "	AND (TD.InventoryTransactionType <> '' AND TD.AgristabilityCommodityID is null)"
        strSQL = strSQL & "   AND A.AgriStabilityCommodityType IS NOT NULL "
        strSQL = strSQL & "   And T.TransactionDate >= " & utlData.DbString(objFiscalYear.FiscalYearBegin) & " And T.TransactionDate <= " & utlData.DbString(objFiscalYear.FiscalYearEnd) & " "
        ' Grouping is per account, so AccountID and AccountNumber are returned directly without
        ' Min.
        strSQL = strSQL & "	Group By A.AgriStabilityCommodityType, A.AccountID, A.AccountNumber, InventoryTransactionType"
        strSQL = strSQL & "	Order By A.AgriStabilityCommodityType, A.AccountNumber, InventoryTransactionType"

        Return strSQL
    End Function
    Private Function GetOtherSql(ByVal bResale As Boolean, ByVal objFiscalYear As clsGXFiscalYears) As String
        Dim strSQL As String

        strSQL = "Select "
        strSQL = strSQL & "	A.AgriStabilityCommodityType,"
        ' Here column 1 carries the AccountID, so each row's AgristabilityCommodityID property
        ' holds the account's ID instead of the null used by the one-argument GetOtherSql.
        strSQL = strSQL & "	A.AccountID as AgristabilityCommodityID,"
        strSQL = strSQL & "	TD.InventoryTransactionType, "
        strSQL = strSQL & "	A.AccountID,"
        strSQL = strSQL & "	A.AccountNumber,"
        strSQL = strSQL & "	Min(A.Description) As FirstOfDescription,"
        strSQL = strSQL & "	Min(A.QuantityLabel) As FirstOfQuantityLabel,"
        strSQL = strSQL & "	'' As FirstOfCode,"
        strSQL = strSQL & "	Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Quantity]) AS AdjustedQuantity ,"
        strSQL = strSQL & "	Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Amount]) AS AdjustedAmount "
        strSQL = strSQL & "	From TransactionDetails TD"
        strSQL = strSQL & "	join Accounts A"
        strSQL = strSQL & "	on A.AccountID = TD.AccountID"
        strSQL = strSQL & "	left join Transactions T"
        strSQL = strSQL & "	    On T.TransactioNID = TD.TransactionID"
        strSQL = strSQL & "	        Where(TransactionDetailIDBeingReversed Is null)"
        strSQL = strSQL & "	AND Not (TD.TransactionDetailType = 'V' AND T.IsOpeningBalance = 1)"
        strSQL = strSQL & "   AND A.AgriStabilityCommodityType IS NOT NULL "
        strSQL = strSQL & "	AND (TD.InventoryTransactionType <> '' AND TD.AgristabilityCommodityID is null)"
        ' Uses the same resale condition as the commodity overload, applied to the account of each
        ' detail.
        If bResale = True Then
            strSQL = strSQL & "   And A.AccountID in (select AccountID From AgriStabilityPEIResaleAccounts) "
        Else
            strSQL = strSQL & "   And A.AccountID Not in (select AccountID From AgriStabilityPEIResaleAccounts) "
        End If

        strSQL = strSQL & "   And T.TransactionDate >= " & utlData.DbString(objFiscalYear.FiscalYearBegin) & " And T.TransactionDate <= " & utlData.DbString(objFiscalYear.FiscalYearEnd) & " "
        strSQL = strSQL & "	Group By A.AgriStabilityCommodityType,A.AccountID, A.AccountNumber, InventoryTransactionType"
        strSQL = strSQL & "	Order By A.AgriStabilityCommodityType, A.AccountNumber, InventoryTransactionType"

        Return strSQL
    End Function
    Private Function GetCAISSqlPEIInputs(ByVal objFiscalYear As clsGXFiscalYears) As String
        Dim strSQL As String

        strSQL = "Select "
        strSQL = strSQL & "	A.AgriStabilityCommodityType,"
        strSQL = strSQL & "	AG.AgristabilityCommodityID,"
        strSQL = strSQL & "	TD.InventoryTransactionType, "
        strSQL = strSQL & "	A.AccountID,"
        strSQL = strSQL & "	A.AccountNumber,"
        strSQL = strSQL & "	Min(A.Description) As FirstOfDescription,"
        strSQL = strSQL & "	Min(A.QuantityLabel) As FirstOfQuantityLabel,"
        strSQL = strSQL & "	Min(AG.AgristabilityCode) As FirstOfCode,"
        strSQL = strSQL & "	Sum((Case When [Column] = 'C' Then -1 Else 1 End)*[Quantity]) AS AdjustedQuantity ,"
        strSQL = strSQL & "	Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Amount]) AS AdjustedAmount "
        strSQL = strSQL & "	From AgriStabilityCommodities AG"
        strSQL = strSQL & "	join TransactionDetails TD"
        strSQL = strSQL & "	    On TD.AgristabilityCommodityID = AG.AgristabilityCommodityID"
        strSQL = strSQL & "	join Accounts A"
        strSQL = strSQL & "	on A.AccountID = TD.AccountID"
        strSQL = strSQL & "	left join Transactions T"
        strSQL = strSQL & "	    On T.TransactioNID = TD.TransactionID"
        strSQL = strSQL & "	        Where(TransactionDetailIDBeingReversed Is null)"
        ' This builder has no TransactionDetailType condition, so type 'V' details on
        ' opening-balance transactions are included in its sums.
        strSQL = strSQL & "   AND A.AgriStabilityCommodityType IS NOT NULL "
        strSQL = strSQL & "   And T.TransactionDate >= " & utlData.DbString(objFiscalYear.FiscalYearBegin) & " And T.TransactionDate <= " & utlData.DbString(objFiscalYear.FiscalYearEnd) & " "
        ' The account is added to the grouping, so a commodity used by two accounts yields two
        ' rows per inventory transaction type. Description and quantity label come from the
        ' account, not the commodity.
        strSQL = strSQL & "	Group By A.AgriStabilityCommodityType,A.AccountID, A.AccountNumber, AG.AgristabilityCommodityID, InventoryTransactionType"
        strSQL = strSQL & "	Order By A.AgriStabilityCommodityType, A.AccountNumber, AG.AgristabilityCommodityID, InventoryTransactionType"

        Return strSQL
    End Function

    Private Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgristabilityReport

        MapToObject = New clsGXAgristabilityReport
        ' Reads columns 0 to 9 by position. Column 3 receives the Min account ID text or the
        ' AccountID, depending on the query, so all five SQL builders must keep this column order.
        rdr.MapValue(MapToObject.CommodityType, 0)
        rdr.MapValue(MapToObject.AgristabilityCommodityID, 1)
        rdr.MapValue(MapToObject.InventoryTransactionType, 2)
        rdr.MapValue(MapToObject.AccountID, 3)
        rdr.MapValue(MapToObject.AccountNumber, 4)
        rdr.MapValue(MapToObject.Description, 5)
        rdr.MapValue(MapToObject.QuantityLabel, 6)
        rdr.MapValue(MapToObject.AgristabilityCode, 7)
        rdr.MapValue(MapToObject.AdjustedQuantity, 8)
        rdr.MapValue(MapToObject.AdjustedAmount, 9)
    End Function
End Class
