''' <summary>
''' Reads joined Transactions and TransactionDetails rows, one result per detail line, into view
''' objects that hold a Transaction part and a TransactionDetail part. GetSelectString always puts
''' the join condition in the WHERE clause and ANDs any caller filter onto it. Columns 0 to 32 come
''' from Transactions and 33 to 65 from TransactionDetails, in the order MapToObject reads them.
''' GetUnreconciledList builds a bank reconciliation filter on top of GetList. The class only reads
''' data and offers no insert, update or delete.
''' </summary>
Friend Class prvGXTransactionsWithDetailsView

    ''' <summary>
    ''' Selects detail lines for one account on transactions dated on or before dtmAsAtDate (the
    ''' date is inclusive), leaving out opening balances and lines already marked "Y" as cleared. A
    ''' NULL ItemClearedOnBankRec does not satisfy the &lt;&gt; test under standard SQL null
    ''' comparison, so such lines are left out as well.
    ''' </summary>
    Public Shared Function GetUnreconciledList(ByVal strAccountID As String, ByVal dtmAsAtDate As DateTime) As List(Of clsGXTransactionsWithDetailsView)
        Dim strWhere As String = String.Empty
        strWhere &= " [Transactions].[TransactionDate] <= " & utlData.DbString(dtmAsAtDate)
        strWhere &= " AND [Transactions].[IsOpeningBalance] = " & utlData.DbString(False)
        strWhere &= " AND [TransactionDetails].[AccountID] = " & utlData.DbString(strAccountID)
        strWhere &= " AND [TransactionDetails].[ItemClearedOnBankRec] <> " & utlData.DbString("Y")
        Return GetList(strWhere, "")
    End Function

    ''' <summary>
    ''' Replaces the leading seven characters "SELECT " with "SELECT TOP(n) ". This depends on the
    ''' base select always starting with exactly that text.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL As String

        strSQL = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)

        Return strSQL
    End Function

    ''' <summary>
    ''' Both tables share column names such as RowID, TransactionID, Description and Amount, so
    ''' every column is table-qualified. Caller filters and orderings must be qualified the same
    ''' way, as GetUnreconciledList and GetListAll do.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String

        strSQL = "SELECT "
        strSQL &= "[Transactions].[RowID], [Transactions].[TransactionID], [Transactions].[DateCreated], [Transactions].[AuditNumber], [Transactions].[TransactionDate], [Transactions].[TransactionType], [Transactions].[IsOpeningBalance], [Transactions].[IsFullyEditable], [Transactions].[WasAddedByAccountant], [Transactions].[Reference], [Transactions].[Description], [Transactions].[Amount], [Transactions].[TransactionIDBeingReversed], [Transactions].[IsCash], [Transactions].[IsCheque], [Transactions].[IsCreditCard], [Transactions].[IsCharge], [Transactions].[NameAndAddress], [Transactions].[PSAContactID], [Transactions].[GSTRate], [Transactions].[PSTRate], [Transactions].[PSTBasis], [Transactions].[PSTDetail], [Transactions].[SoftwareVersionEnteredWith], [Transactions].[InternalNotes], [Transactions].[ExternalNotes], [Transactions].[ScreenEnteredWith], [Transactions].[RemittanceType], [Transactions].[PrintChecked], [Transactions].[HasBeenPrinted], [Transactions].[Memo], [Transactions].[WasAddedFromApp], [Transactions].[Fitid], [TransactionDetails].[RowID], [TransactionDetails].[TransactionDetailID], [TransactionDetails].[TransactionID], [TransactionDetails].[TransactionDetailType], [TransactionDetails].[AccountID], [TransactionDetails].[ContactID], [TransactionDetails].[Description], [TransactionDetails].[Quantity], [TransactionDetails].[QuantityLabel], [TransactionDetails].[Amount], [TransactionDetails].[ScreenAmount], [TransactionDetails].[GSTAmount], [TransactionDetails].[ScreenGSTAmount], [TransactionDetails].[PSTAmount], [TransactionDetails].[ScreenPSTAmount], [TransactionDetails].[PSTUsed], [TransactionDetails].[ScreenPSTUsed], [TransactionDetails].[ScreenPSTChecked], [TransactionDetails].[GSTUsed], [TransactionDetails].[TaxCode], [TransactionDetails].[DetailRowOrder], [TransactionDetails].[DetailRowGroup], [TransactionDetails].[DetailRowParentID], [TransactionDetails].[DetailRowType], [TransactionDetails].[GSTRemittanceID], [TransactionDetails].[PSTRemittanceID], [TransactionDetails].[Column], [TransactionDetails].[CapitalAssetID], [TransactionDetails].[InventoryTransactionType], [TransactionDetails].[AgriStabilityCommodityID], [TransactionDetails].[TransactionDetailIDBeingReversed], [TransactionDetails].[TransactionIDBeingPaidOff], [TransactionDetails].[ItemClearedOnBankRec] "
        ' This is a comma join. The matching condition on the next line does the joining, so it
        ' must stay in place whatever filter is added.
        strSQL &= "FROM [Transactions], [TransactionDetails] "
        strSQL &= "WHERE [Transactions].[TransactionID] = [TransactionDetails].[TransactionID]"
        ' The WHERE keyword is already present, so a caller's filter is appended with AND and must
        ' not start with WHERE.
        If Len(strWhere) > 0 Then
            strSQL &= " AND " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL &= " ORDER BY " & strOrderBy
        End If

        Return strSQL
    End Function

    ''' <summary>
    ''' The caller must close the returned reader.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Fills the Transaction and TransactionDetail members of a new view object from one reader
    ''' row. The positions here must track the column list in GetSelectString exactly.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXTransactionsWithDetailsView

        Dim obj As New clsGXTransactionsWithDetailsView

        With obj.Transaction
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.TransactionID, 1)
            rdr.MapValue(.DateCreated, 2)
            rdr.MapValue(.AuditNumber, 3)
            rdr.MapValue(.TransactionDate, 4)
            rdr.MapValue(.TransactionType, 5)
            rdr.MapValue(.IsOpeningBalance, 6)
            rdr.MapValue(.IsFullyEditable, 7)
            rdr.MapValue(.WasAddedByAccountant, 8)
            rdr.MapValue(.Reference, 9)
            rdr.MapValue(.Description, 10)
            rdr.MapValue(.Amount, 11)
            rdr.MapValue(.TransactionIDBeingReversed, 12)
            rdr.MapValue(.IsCash, 13)
            rdr.MapValue(.IsCheque, 14)
            rdr.MapValue(.IsCreditCard, 15)
            rdr.MapValue(.IsCharge, 16)
            rdr.MapValue(.NameAndAddress, 17)
            rdr.MapValue(.PSAContactID, 18)
            rdr.MapValue(.GSTRate, 19)
            rdr.MapValue(.PSTRate, 20)
            rdr.MapValue(.PSTBasis, 21)
            rdr.MapValue(.PSTDetail, 22)
            rdr.MapValue(.SoftwareVersionEnteredWith, 23)
            rdr.MapValue(.InternalNotes, 24)
            rdr.MapValue(.ExternalNotes, 25)
            rdr.MapValue(.ScreenEnteredWith, 26)
            rdr.MapValue(.RemittanceType, 27)
            rdr.MapValue(.PrintChecked, 28)
            rdr.MapValue(.HasBeenPrinted, 29)
            rdr.MapValue(.Memo, 30)
            rdr.MapValue(.WasAddedFromApp, 31)
            rdr.MapValue(.Fitid, 32)
        End With

        ' Index 35 reads TransactionDetails.TransactionID, which the join makes equal to the
        ' Transactions.TransactionID read at index 1.
        With obj.TransactionDetail
            rdr.MapValue(.RowID, 33)
            rdr.MapValue(.TransactionDetailID, 34)
            rdr.MapValue(.TransactionID, 35)
            rdr.MapValue(.TransactionDetailType, 36)
            rdr.MapValue(.AccountID, 37)
            rdr.MapValue(.ContactID, 38)
            rdr.MapValue(.Description, 39)
            rdr.MapValue(.Quantity, 40)
            rdr.MapValue(.QuantityLabel, 41)
            rdr.MapValue(.Amount, 42)
            rdr.MapValue(.ScreenAmount, 43)
            rdr.MapValue(.GSTAmount, 44)
            rdr.MapValue(.ScreenGSTAmount, 45)
            rdr.MapValue(.PSTAmount, 46)
            rdr.MapValue(.ScreenPSTAmount, 47)
            rdr.MapValue(.PSTUsed, 48)
            rdr.MapValue(.ScreenPSTUsed, 49)
            rdr.MapValue(.ScreenPSTChecked, 50)
            rdr.MapValue(.GSTUsed, 51)
            rdr.MapValue(.TaxCode, 52)
            rdr.MapValue(.DetailRowOrder, 53)
            rdr.MapValue(.DetailRowGroup, 54)
            rdr.MapValue(.DetailRowParentID, 55)
            rdr.MapValue(.DetailRowType, 56)
            rdr.MapValue(.GSTRemittanceID, 57)
            rdr.MapValue(.PSTRemittanceID, 58)
            rdr.MapValue(.Column, 59)
            rdr.MapValue(.CapitalAssetID, 60)
            rdr.MapValue(.InventoryTransactionType, 61)
            rdr.MapValue(.AgriStabilityCommodityID, 62)
            rdr.MapValue(.TransactionDetailIDBeingReversed, 63)
            rdr.MapValue(.TransactionIDBeingPaidOff, 64)
            rdr.MapValue(.ItemClearedOnBankRec, 65)
        End With

        Return obj

    End Function

    ''' <summary>
    ''' One list entry per joined row, so a transaction with three detail lines appears three times,
    ''' each time with a different detail part.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXTransactionsWithDetailsView)
        Dim ls As New List(Of clsGXTransactionsWithDetailsView)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            ls.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return ls
    End Function

    ''' <summary>
    ''' Same as GetList, but capped at intRows rows through the TOP form of the select.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXTransactionsWithDetailsView)
        Dim ls As New List(Of clsGXTransactionsWithDetailsView)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            ls.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return ls
    End Function

    ''' <summary>
    ''' Ordering by AuditNumber and then DetailRowOrder keeps each transaction's detail lines
    ''' together and in row order.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXTransactionsWithDetailsView)
        Return GetList("", "[Transactions].[AuditNumber], [TransactionDetails].[DetailRowOrder]")
    End Function

    ''' <summary>
    ''' A duplicate GetListKey value across the joined rows makes Dictionary.Add throw.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXTransactionsWithDetailsView)
        Dim obj As clsGXTransactionsWithDetailsView
        Dim dict As New Dictionary(Of String, clsGXTransactionsWithDetailsView)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            dict.Add(obj.GetListKey(), obj)
        Loop
        rdr.Close()

        Return dict
    End Function

    ''' <summary>
    ''' Uses the same ordering as GetListAll, so entries are added in audit number and detail row
    ''' order.
    ''' </summary>
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXTransactionsWithDetailsView)
        Return GetDictionary("", "[Transactions].[AuditNumber], [TransactionDetails].[DetailRowOrder]")
    End Function

End Class
