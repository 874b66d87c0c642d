' Loads grouped yearly totals of transaction details into clsGXAgristabilityReport lists. Each
' public Load method picks one SQL builder, and LoadList runs that text through
' glbConnections.Connection.GetDataReader, maps each row by position through MapToObject and
' appends it to the caller's list. Every builder returns ten columns in one fixed order, limits
' details to transactions dated inside the fiscal year and signs amounts by column, so a builder's
' SELECT list and MapToObject must change together. Lists are appended to and never cleared, so
' loading twice into one list doubles its rows.
Namespace AEDB
Friend Class prvGXAgristability

    ''' <summary>
    ''' Runs the commodity query with no resale filter, grouped by commodity type, commodity ID and
    ''' inventory transaction type.
    ''' </summary>
    Public Sub LoadListAgristability(ByRef lstData As System.Collections.Generic.List(Of clsGXAgristabilityReport), ByVal objFiscalYears As clsGXFiscalYears)

        LoadList(lstData, GetCAISSql(objFiscalYears))

    End Sub

    ''' <summary>
    ''' Runs the account-level query for details that have an inventory transaction type but no
    ''' commodity ID.
    ''' </summary>
    Public Sub LoadListOther(ByRef lstData As System.Collections.Generic.List(Of clsGXAgristabilityReport), ByVal objFiscalYears As clsGXFiscalYears)

        LoadList(lstData, GetOtherSql(objFiscalYears))

    End Sub

    ''' <summary>
    ''' bResale True keeps only accounts listed in AgriStabilityPEIResaleAccounts; False keeps only
    ''' accounts not listed there.
    ''' </summary>
    Public Sub LoadListCAIS(ByRef lstData As System.Collections.Generic.List(Of clsGXAgristabilityReport), ByVal bResale As Boolean, ByVal objFiscalYears As clsGXFiscalYears)

        LoadList(lstData, GetCAISSql(bResale, objFiscalYears))

    End Sub

    ''' <summary>
    ''' Same resale split as LoadListCAIS, applied to the account-level query, whose rows carry the
    ''' account ID in the commodity ID column.
    ''' </summary>
    Public Sub LoadListOther(ByRef lstData As System.Collections.Generic.List(Of clsGXAgristabilityReport), ByVal bResale As Boolean, ByVal objFiscalYears As clsGXFiscalYears)

        LoadList(lstData, GetOtherSql(bResale, objFiscalYears))

    End Sub

    Public Sub LoadListCAISPEIInputs(ByRef lst As System.Collections.Generic.List(Of clsGXAgristabilityReport), ByVal objFiscalYears As clsGXFiscalYears)

        ' This is different from Farm Equipment Report because PEI data is broken 
        ' out by supplier account PLUS Commodity (e.g. Cheese)

        LoadList(lst, GetCAISSqlPEIInputs(objFiscalYears))

    End Sub

    ''' <summary>
    ''' Builds the same text as the single-argument LoadListOther, so both return identical rows for
    ''' the same fiscal years.
    ''' </summary>
    Public Sub LoadListOtherPEIInputs(ByRef lstData As System.Collections.Generic.List(Of clsGXAgristabilityReport), ByVal objFiscalYears As clsGXFiscalYears)

        LoadList(lstData, GetOtherSql(objFiscalYears))

    End Sub
    ''' <summary>
    ''' Rows are added after whatever lstData already holds; a Nothing list fails on the first Add,
    ''' and a query with no rows leaves the list unchanged.
    ''' </summary>
    Private Sub LoadList(ByRef lstData As System.Collections.Generic.List(Of clsGXAgristabilityReport), ByVal sSql As String)

        Dim rdr As clsDbReader
        Dim obj As clsGXAgristabilityReport

        rdr = glbConnections.Connection.GetDataReader(sSql)

        Do While rdr.Read
            obj = MapToObject(rdr)
            lstData.Add(obj)
        Loop

        rdr.Close()

    End Sub
    ''' <summary>
    ''' Groups by commodity type, commodity ID and inventory transaction type, so one row can span
    ''' several accounts; the FirstOf columns therefore hold the smallest value in each group, not a
    ''' value from the first row, and AccountID is turned into 36-character text before Min is
    ''' taken.
    ''' </summary>
    Private Function GetCAISSql(ByVal objFiscalYear As clsGXFiscalYears) As String

        Dim sSql As String

        sSql = "Select "

        ' Each fragment starts with a tab, which keeps adjacent tokens such as the alias AG and
        ' the following join apart once the pieces are concatenated.
        sSql += vbTab & "A.AgriStabilityCommodityType,"
        sSql += vbTab & "AG.AgristabilityCommodityID,"
        sSql += vbTab & "TD.InventoryTransactionType, "
        sSql += vbTab & "Min(Convert(nvarchar(36),A.AccountID)) As FirstOfAccountNumberID,"

        sSql += vbTab & "Min(A.AccountNumber) As FirstOfAccountNumber,"
        sSql += vbTab & "Min(AG.Description) As FirstOfDescription,"
        sSql += vbTab & "Min(A.QuantityLabel) As FirstOfQuantityLabel,"
        sSql += vbTab & "Min(AG.AgristabilityCode) As FirstOfCode,"
        ' Details whose Column is 'C' count negatively: a detail of 10 and a 'C' detail of 4 in
        ' the same group give 6.
        sSql += vbTab & "Sum((Case When [Column] = 'C' Then -1 Else 1 End)*[Quantity]) AS AdjustedQuantity ,"
        sSql += vbTab & "Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Amount]) AS AdjustedAmount "

        sSql += vbTab & "From AgriStabilityCommodities AG"

        sSql += vbTab & "join TransactionDetails TD"
        sSql += vbTab & "    On TD.AgristabilityCommodityID = AG.AgristabilityCommodityID"

        sSql += vbTab & "join Accounts A"
        sSql += vbTab & "on A.AccountID = TD.AccountID"

        ' The left join keeps details without a transaction only until the date filter, where a
        ' null date fails both comparisons and drops them.
        sSql += vbTab & "left join Transactions T"
        sSql += vbTab & "    On T.TransactionID = TD.TransactionID"

        ' Details with any value in TransactionDetailIDBeingReversed are left out of the totals.
        sSql += vbTab & "        Where(TransactionDetailIDBeingReversed Is null)"
        ' Removes 'V' details that belong to an opening balance transaction; when IsOpeningBalance
        ' is null on a 'V' detail, the condition is unknown and that row is dropped as well.
        sSql += vbTab & "AND Not (TD.TransactionDetailType = 'V' AND T.IsOpeningBalance = 1)"

        ' Both fiscal year bounds are inclusive, written into the text as literals by DbString.
        sSql += "   And T.TransactionDate >= " & DbString(objFiscalYear.FiscalYearBegin) & " And T.TransactionDate <= " & DbString(objFiscalYear.FiscalYearEnd) & " "

        sSql += vbTab & "Group By A.AgriStabilityCommodityType, AG.AgristabilityCommodityID, InventoryTransactionType "

        ' Ordering matches the grouping, so rows reach the list sorted by commodity type,
        ' commodity ID and inventory transaction type.
        sSql += vbTab & "Order By A.AgriStabilityCommodityType, AG.AgristabilityCommodityID, InventoryTransactionType "
        Return sSql

    End Function

    ''' <summary>
    ''' Builds the same query as the first GetCAISSql with the resale account filter added before
    ''' the date range.
    ''' </summary>
    Private Function GetCAISSql(ByVal bResale As Boolean, ByVal objFiscalYear As clsGXFiscalYears) As String

        Dim sSql As String

        sSql = "Select "

        sSql += vbTab & "A.AgriStabilityCommodityType,"
        sSql += vbTab & "AG.AgristabilityCommodityID,"
        sSql += vbTab & "TD.InventoryTransactionType, "
        sSql += vbTab & "Min(Convert(nvarchar(36),A.AccountID)) As FirstOfAccountNumberID,"

        sSql += vbTab & "Min(A.AccountNumber) As FirstOfAccountNumber,"
        sSql += vbTab & "Min(AG.Description) As FirstOfDescription,"
        sSql += vbTab & "Min(A.QuantityLabel) As FirstOfQuantityLabel,"
        sSql += vbTab & "Min(AG.AgristabilityCode) As FirstOfCode,"
        sSql += vbTab & "Sum((Case When [Column] = 'C' Then -1 Else 1 End)*[Quantity]) AS AdjustedQuantity ,"
        sSql += vbTab & "Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Amount]) AS AdjustedAmount "

        sSql += vbTab & "From AgriStabilityCommodities AG"

        sSql += vbTab & "join TransactionDetails TD"
        sSql += vbTab & "    On TD.AgristabilityCommodityID = AG.AgristabilityCommodityID"

        sSql += vbTab & "join Accounts A"
        sSql += vbTab & "on A.AccountID = TD.AccountID"

        sSql += vbTab & "left join Transactions T"
        sSql += vbTab & "    On T.TransactioNID = TD.TransactionID"

        sSql += vbTab & "        Where(TransactionDetailIDBeingReversed Is null)"
        sSql += vbTab & "AND Not (TD.TransactionDetailType = 'V' AND T.IsOpeningBalance = 1)"

        ' Exactly one of the two conditions is appended, splitting accounts between the resale and
        ' non-resale runs.
        If (bResale) Then
            'only resale commodities
            sSql += "   And A.AccountID in (select AccountID From AgriStabilityPEIResaleAccounts) "
        Else
            'no resale commodities
            sSql += "   And A.AccountID Not in (select AccountID From AgriStabilityPEIResaleAccounts) "
        End If

        sSql += "   And T.TransactionDate >= " & DbString(objFiscalYear.FiscalYearBegin) & " And T.TransactionDate <= " & DbString(objFiscalYear.FiscalYearEnd) & " "

        sSql += vbTab & "Group By A.AgriStabilityCommodityType, AG.AgristabilityCommodityID, InventoryTransactionType "

        sSql += vbTab & "Order By A.AgriStabilityCommodityType, AG.AgristabilityCommodityID, InventoryTransactionType "
        Return sSql

    End Function

    ''' <summary>
    ''' Covers details with an inventory transaction type but no commodity ID, grouped per account
    ''' instead of per commodity; the commodity ID column is a null literal and the code an empty
    ''' string, so the row keeps the ten-column shape MapToObject reads.
    ''' </summary>
    Private Function GetOtherSql(ByVal objFiscalYear As clsGXFiscalYears) As String

        Dim sSql As String

        sSql = "Select "

        sSql += vbTab & "A.AgriStabilityCommodityType,"
        sSql += vbTab & "null as AgristabilityCommodityID,"
        sSql += vbTab & "TD.InventoryTransactionType, "
        sSql += vbTab & "A.AccountID,"

        sSql += vbTab & "A.AccountNumber,"
        sSql += vbTab & "Min(A.Description) As FirstOfDescription,"
        sSql += vbTab & "Min(A.QuantityLabel) As FirstOfQuantityLabel,"
        sSql += vbTab & "'' As FirstOfCode,"
        sSql += vbTab & "Sum((Case When [Column] = 'C' Then -1 Else 1 End)*[Quantity]) AS AdjustedQuantity ,"
        sSql += vbTab & "Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Amount]) AS AdjustedAmount "

        sSql += vbTab & "From TransactionDetails TD"

        sSql += vbTab & "join Accounts A"
        sSql += vbTab & "on A.AccountID = TD.AccountID"

        sSql += vbTab & "left join Transactions T"
        sSql += vbTab & "    On T.TransactioNID = TD.TransactionID"

        sSql += vbTab & "        Where(TransactionDetailIDBeingReversed Is null)"

        sSql += vbTab & "AND Not (TD.TransactionDetailType = 'V' AND T.IsOpeningBalance = 1)"

        ' An empty InventoryTransactionType fails <> '', and a null one makes the comparison
        ' unknown, so both are excluded.
        sSql += vbTab & "AND (TD.InventoryTransactionType <> '' AND TD.AgristabilityCommodityID is null)"

        sSql += "   And T.TransactionDate >= " & DbString(objFiscalYear.FiscalYearBegin) & " And T.TransactionDate <= " & DbString(objFiscalYear.FiscalYearEnd) & " "

        ' AccountNumber is grouped as well as AccountID so it can be selected without an
        ' aggregate.
        sSql += vbTab & "Group By A.AgriStabilityCommodityType, A.AccountID, A.AccountNumber, InventoryTransactionType"

        sSql += vbTab & "Order By A.AgriStabilityCommodityType, A.AccountNumber, InventoryTransactionType"
        Return sSql

    End Function

    ''' <summary>
    ''' Unlike the one-argument version, column 1 returns the account ID, so each row carries a
    ''' non-null ID in the commodity ID slot, and the resale filter follows the other conditions.
    ''' </summary>
    Private Function GetOtherSql(ByVal bResale As Boolean, ByVal objFiscalYear As clsGXFiscalYears) As String

        Dim sSql As String

        sSql = "Select "

        sSql += vbTab & "A.AgriStabilityCommodityType,"
        sSql += vbTab & "A.AccountID as AgristabilityCommodityID,"
        sSql += vbTab & "TD.InventoryTransactionType, "
        sSql += vbTab & "A.AccountID,"

        sSql += vbTab & "A.AccountNumber,"
        sSql += vbTab & "Min(A.Description) As FirstOfDescription,"
        sSql += vbTab & "Min(A.QuantityLabel) As FirstOfQuantityLabel,"
        sSql += vbTab & "'' As FirstOfCode,"
        sSql += vbTab & "Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Quantity]) AS AdjustedQuantity ,"
        sSql += vbTab & "Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Amount]) AS AdjustedAmount "

        sSql += vbTab & "From TransactionDetails TD"

        sSql += vbTab & "join Accounts A"
        sSql += vbTab & "on A.AccountID = TD.AccountID"

        sSql += vbTab & "left join Transactions T"
        sSql += vbTab & "    On T.TransactioNID = TD.TransactionID"

        sSql += vbTab & "        Where(TransactionDetailIDBeingReversed Is null)"

        sSql += vbTab & "AND Not (TD.TransactionDetailType = 'V' AND T.IsOpeningBalance = 1)"

        sSql += vbTab & "AND (TD.InventoryTransactionType <> '' AND TD.AgristabilityCommodityID is null)"


        If (bResale) Then
            'only resale commodities
            sSql += "   And A.AccountID in (select AccountID From AgriStabilityPEIResaleAccounts) "
        Else
            'no resale commodities
            sSql += "   And A.AccountID Not in (select AccountID From AgriStabilityPEIResaleAccounts) "
        End If

        sSql += "   And T.TransactionDate >= " & DbString(objFiscalYear.FiscalYearBegin) & " And T.TransactionDate <= " & DbString(objFiscalYear.FiscalYearEnd) & " "

        sSql += vbTab & "Group By A.AgriStabilityCommodityType,A.AccountID, A.AccountNumber, InventoryTransactionType"

        sSql += vbTab & "Order By A.AgriStabilityCommodityType, A.AccountNumber, InventoryTransactionType"
        Return sSql

    End Function
    ''' <summary>
    ''' Groups by account and commodity together, giving one row per account, commodity and
    ''' inventory transaction type; it has no condition removing 'V' details of opening balance
    ''' transactions, so those are counted.
    ''' </summary>
    Private Function GetCAISSqlPEIInputs(ByVal objFiscalYear As clsGXFiscalYears) As String

        ' This is different from Farm Equipment Report because PEI data is broken 
        ' out by supplier account PLUS Commodity (e.g. Cheese)

        Dim sSql As String

        sSql = "Select "

        sSql += vbTab & "A.AgriStabilityCommodityType,"
        sSql += vbTab & "AG.AgristabilityCommodityID,"
        sSql += vbTab & "TD.InventoryTransactionType, "
        sSql += vbTab & "A.AccountID,"

        sSql += vbTab & "A.AccountNumber,"
        sSql += vbTab & "Min(A.Description) As FirstOfDescription,"
        sSql += vbTab & "Min(A.QuantityLabel) As FirstOfQuantityLabel,"
        sSql += vbTab & "Min(AG.AgristabilityCode) As FirstOfCode,"
        sSql += vbTab & "Sum((Case When [Column] = 'C' Then -1 Else 1 End)*[Quantity]) AS AdjustedQuantity ,"
        sSql += vbTab & "Sum((Case When [Column] = 'C' Then -1 Else 1 End)*TD.[Amount]) AS AdjustedAmount "

        sSql += vbTab & "From AgriStabilityCommodities AG"

        sSql += vbTab & "join TransactionDetails TD"
        sSql += vbTab & "    On TD.AgristabilityCommodityID = AG.AgristabilityCommodityID"

        sSql += vbTab & "join Accounts A"
        sSql += vbTab & "on A.AccountID = TD.AccountID"

        sSql += vbTab & "left join Transactions T"
        sSql += vbTab & "    On T.TransactioNID = TD.TransactionID"

        sSql += vbTab & "        Where(TransactionDetailIDBeingReversed Is null)"

        sSql += "   And T.TransactionDate >= " & DbString(objFiscalYear.FiscalYearBegin) & " And T.TransactionDate <= " & DbString(objFiscalYear.FiscalYearEnd) & " "

        sSql += vbTab & "Group By A.AgriStabilityCommodityType,A.AccountID, A.AccountNumber, AG.AgristabilityCommodityID, InventoryTransactionType"

        sSql += vbTab & "Order By A.AgriStabilityCommodityType, A.AccountNumber, AG.AgristabilityCommodityID, InventoryTransactionType"
        Return sSql

    End Function

    ''' <summary>
    ''' Reads columns 0 to 9 by position, so the order of each builder's SELECT list decides which
    ''' property gets which value; column 3 is the textual account ID in the commodity builders and
    ''' the raw AccountID in the account-level ones.
    ''' </summary>
    Private Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgristabilityReport

        Dim obj As New clsGXAgristabilityReport

        rdr.MapValue(obj.CommodityType, 0)
        rdr.MapValue(obj.AgristabilityCommodityID, 1)
        rdr.MapValue(obj.InventoryTransactionType, 2)
        rdr.MapValue(obj.AccountID, 3)
        rdr.MapValue(obj.AccountNumber, 4)
        rdr.MapValue(obj.Description, 5)
        rdr.MapValue(obj.QuantityLabel, 6)
        rdr.MapValue(obj.AgristabilityCode, 7)
        rdr.MapValue(obj.AdjustedQuantity, 8)
        rdr.MapValue(obj.AdjustedAmount, 9)

        Return obj

    End Function
End Class
End Namespace
