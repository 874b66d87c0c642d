' Reads and writes rows of the TransactionCommodities table for clsGXTransactionCommodities
' objects, where a row is identified by the pair TransactionDetailID and CommodityID rather than
' by a single ID. Select text from GetSelectString fixes the column order that MapToObject reads
' by index, and every getter streams reader rows through MapToObject before closing the reader.
' Update, delete and key lookups all match on both key columns, while RowID is generated on insert
' and used only by GetByRowID. The second part adds per-column filters and a production-quantity
' query that joins this table to transactions, transaction details and accounts.
Namespace AEDB
Class prvGXTransactionCommodities

#Region "Root Key Functions"

    ''' <summary>
    ''' Only RowID is generated when empty. TransactionDetailID and CommodityID must already be set
    ''' on the object, since they form the key that Update and Delete later use. Both key columns
    ''' are formatted with DbStringFK and the rest with DbString.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXTransactionCommodities) As Integer

        Dim intReturn As Integer
        Dim strSQL As String

        If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid()

        strSQL = "INSERT INTO [TransactionCommodities] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[TransactionDetailID],"
        strSQL = strSQL & "[CommodityID],"
        strSQL = strSQL & "[CropYear],"
        strSQL = strSQL & "[Amount]) VALUES ("
        strSQL = strSQL & DbString(obj.RowID) & ","
        strSQL = strSQL & DbStringFK(obj.TransactionDetailID) & ","
        strSQL = strSQL & DbStringFK(obj.CommodityID) & ","
        strSQL = strSQL & DbString(obj.CropYear) & ","
        strSQL = strSQL & DbString(obj.Amount) & ");"

        intReturn = Connection.Execute(strSQL)
        Return intReturn

    End Function

    ''' <summary>
    ''' Only CropYear and Amount can change. Both key columns are used to find the row, so a row's
    ''' detail or commodity cannot be changed through Update.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXTransactionCommodities) As Integer

        Dim intReturn As Integer
        Dim strSQL As String

        strSQL = "UPDATE [TransactionCommodities] SET "
        strSQL = strSQL & "[CropYear] = " & DbString(obj.CropYear) & ","
        strSQL = strSQL & "[Amount] = " & DbString(obj.Amount)
        strSQL = strSQL & GetPkWhereClause(obj)

        intReturn = Connection.Execute(strSQL)
        Return intReturn

    End Function

    ''' <summary>
    ''' Uses the same splice as the TaxRemittances version: Substring(7) removes the leading "SELECT
    ''' ", so "SELECT [RowID], ..." becomes "SELECT TOP(" plus DbString(intRows) plus ") [RowID],
    ''' ...". The two-argument overload must keep starting with exactly those seven characters.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, _
                                            ByVal strOrderBy As String, _
                                            ByVal intRows As Integer) As String

        Dim strSQL As String

        strSQL = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL

    End Function

    ''' <summary>
    ''' Column order must stay in step with MapToObject's indexes 0 to 4. An empty where or order-by
    ''' string leaves that clause out, so an empty filter returns every row.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, _
                                            ByVal strOrderBy As String) As String

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "[RowID], [TransactionDetailID], [CommodityID], [CropYear], [Amount] "
        strSQL = strSQL & "FROM [TransactionCommodities]"

        If Len(strWhere) > 0 Then strSQL = strSQL & " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL = strSQL & " ORDER BY " & strOrderBy
        Return strSQL

    End Function

    ''' <summary>
    ''' True when at least one row exists for this detail and commodity pair; both values must
    ''' match.
    ''' </summary>
    Public Shared Function Exists(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As Boolean

        Dim strWhere As String

        strWhere = String.Empty
        strWhere = "[TransactionDetailID] = " & DbString(strTransactionDetailID) & " AND "
        strWhere = strWhere & "[CommodityID] = " & DbString(strCommodityID)
        Return (Count(strWhere) > 0)

    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return Connection.Count("[TransactionCommodities]", strWhere)
    End Function

    ''' <summary>
    ''' Both key columns are joined with AND, so a row is matched only when detail and commodity
    ''' both agree. The leading space lets Update append the clause directly after the Amount value.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXTransactionCommodities) As String

        Dim strPK As String = " WHERE "
        strPK = strPK & "[TransactionDetailID] = " & DbString(obj.TransactionDetailID) & " AND "
        strPK = strPK & "[CommodityID] = " & DbString(obj.CommodityID)
        Return strPK

    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, _
                                         ByVal strOrderBy As String) As clsDbReader

        Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, _
                                         ByVal strOrderBy As String, _
                                         ByVal intRows As Integer) As clsDbReader

        Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Reads columns 0 to 4 in GetSelectString's order, so a reader from any other query would put
    ''' values into the wrong properties.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXTransactionCommodities

        Dim obj As New clsGXTransactionCommodities
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.TransactionDetailID, 1)
            rdr.MapValue(.CommodityID, 2)
            rdr.MapValue(.CropYear, 3)
            rdr.MapValue(.Amount, 4)
        End With
        Return obj

    End Function

    ''' <summary>
    ''' Returns the same object on success and Nothing when validation fails or Insert reports zero.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXTransactionCommodities) As clsGXTransactionCommodities

        If Not obj.IsValidForInsertUpdateGen() Then Return Nothing
        If Insert(obj) > 0 Then Return obj
        Return Nothing

    End Function

    ''' <summary>
    ''' Entries are keyed by GetListKey; Hashtable.Add throws if two rows produce the same key.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim objList As New Hashtable
        Dim obj As clsGXTransactionCommodities

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr:=rdr)
            objList.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()
        Return objList

    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim arrlist As New ArrayList
        Dim obj As clsGXTransactionCommodities

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr:=rdr)
            arrlist.Add(obj)
        Loop
        rdr.Close()
        Return arrlist

    End Function

    Public Overloads Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXTransactionCommodities)

        Dim objList As New List(Of clsGXTransactionCommodities)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            objList.Add(MapToObject(rdr:=rdr))
        Loop
        rdr.Close()
        Return objList

    End Function

    ''' <summary>
    ''' The row limit is applied in SQL after ordering. With strOrderBy "Amount DESC" and intRows 5,
    ''' for example, the rows with the five largest amounts are returned.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, _
                                      ByVal strOrderBy As String, _
                                      ByVal intRows As Integer) As List(Of clsGXTransactionCommodities)

        Dim objList As New List(Of clsGXTransactionCommodities)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            objList.Add(MapToObject(rdr:=rdr))
        Loop
        rdr.Close()
        Return objList

    End Function

    Public Shared Function GetListAll() As List(Of clsGXTransactionCommodities)
        Return GetList("", "")
    End Function

    ''' <summary>
    ''' Dictionary.Add throws on a repeated GetListKey, so that key must differ for every row the
    ''' filter returns.
    ''' </summary>
    Public Overloads Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXTransactionCommodities)

        Dim objList As New Dictionary(Of String, clsGXTransactionCommodities)
        Dim obj As clsGXTransactionCommodities
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr:=rdr)
            objList.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()
        Return objList

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXTransactionCommodities)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' Returns Nothing without a query when either key part is empty. Otherwise the last row read
    ''' wins, and Nothing means no match.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As clsGXTransactionCommodities

        Dim obj As clsGXTransactionCommodities = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strTransactionDetailID = String.Empty Then Return Nothing
        If strCommodityID = String.Empty Then Return Nothing

        strWhere = "[TransactionDetailID] = " & DbString(strTransactionDetailID) & " AND "
        strWhere = strWhere & "[CommodityID] = " & DbString(strCommodityID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        Return obj

    End Function

    ''' <summary>
    ''' Has no empty-string guard, so an empty RowID still runs a query. Nothing is returned when
    ''' nothing matches.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXTransactionCommodities

        Dim obj As clsGXTransactionCommodities = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[RowID] = " & DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        Return obj

    End Function

    ''' <summary>
    ''' A row is removed only when both its detail ID and its commodity ID match the arguments.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As Integer

        Dim strSQL As String
        Dim intReturn As Integer

        strSQL = "DELETE FROM [TransactionCommodities] WHERE "
        strSQL = strSQL & "[TransactionDetailID] = " & DbString(strTransactionDetailID) & " AND "
        strSQL = strSQL & "[CommodityID] = " & DbString(strCommodityID)

        intReturn = Connection.Execute(strSQL)
        Return intReturn

    End Function

    Public Shared Function Delete(ByRef obj As clsGXTransactionCommodities) As Integer
        Return DeleteByKey(obj.TransactionDetailID, obj.CommodityID)
    End Function

    ''' <summary>
    ''' Loads the matching pairs, then deletes each by its two key values and sums the results.
    ''' DeleteAll passes an empty filter, so GetList returns every row and each one is deleted in
    ''' turn.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim obj As clsGXTransactionCommodities
        Dim intCounter As Integer

        For Each obj In GetList(strWhere, "")
            intCounter = intCounter + Delete(obj)
        Next
        Return intCounter

    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

#End Region

    '** These functions may be useful for handling special types of queries and
    '** updates based upon the table's relationships. They are meant to be
    '** manually edited to suit the particular situation.

    ' TransactionDetailID
    Public Shared Function CountByTransactionDetailID(ByVal strTransactionDetailID As String) As Integer
        ' These four TransactionDetailID helpers format the ID with DbStringFK, as Insert does for
        ' that column. DeleteByTransactionDetailID removes all of a detail's commodity rows one at
        ' a time through DeleteWhere.
        Return Connection.Count("[TransactionCommodities]", "[TransactionDetailID] = " & DbStringFK(strTransactionDetailID))
    End Function

    Public Shared Function GetListByTransactionDetailID(ByVal strTransactionDetailID As String) As List(Of clsGXTransactionCommodities)
        Return GetList("[TransactionDetailID] = " & DbStringFK(strTransactionDetailID), "")
    End Function

    Public Shared Function GetDictionaryByTransactionDetailID(ByVal strTransactionDetailID As String) As Dictionary(Of String, clsGXTransactionCommodities)
        Return GetDictionary("[TransactionDetailID] = " & DbStringFK(strTransactionDetailID), "")
    End Function

    Public Shared Function DeleteByTransactionDetailID(ByVal strTransactionDetailID As String) As Integer
        Return DeleteWhere("[TransactionDetailID] = " & DbStringFK(strTransactionDetailID))
    End Function

    ' CommodityID
    Public Shared Function CountByCommodityID(ByVal strCommodityID As String) As Integer
        ' The CommodityID group mirrors the TransactionDetailID one. DeleteByCommodityID removes
        ' every row for the commodity across all transaction details.
        Return Connection.Count("[TransactionCommodities]", "[CommodityID] = " & DbStringFK(strCommodityID))
    End Function

    Public Shared Function GetListByCommodityID(ByVal strCommodityID As String) As List(Of clsGXTransactionCommodities)
        Return GetList("[CommodityID] = " & DbStringFK(strCommodityID), "")
    End Function

    Public Shared Function GetDictionaryByCommodityID(ByVal strCommodityID As String) As Dictionary(Of String, clsGXTransactionCommodities)
        Return GetDictionary("[CommodityID] = " & DbStringFK(strCommodityID), "")
    End Function

    Public Shared Function DeleteByCommodityID(ByVal strCommodityID As String) As Integer
        Return DeleteWhere("[CommodityID] = " & DbStringFK(strCommodityID))
    End Function

    ''' <summary>
    ''' Runs the same query as GetByKey but without its empty-string checks, so empty arguments
    ''' still run a query. It returns the last matching row, or Nothing if none matches.
    ''' </summary>
    Public Shared Function GetByTransactionDetailIDCommodityID(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As clsGXTransactionCommodities

        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        Dim obj As clsGXTransactionCommodities = Nothing

        strWhere = "[TransactionDetailID] = " & DbString(strTransactionDetailID) & " AND "
        strWhere = strWhere & "[CommodityID] = " & DbString(strCommodityID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read
            obj = prvGXTransactionCommodities.MapToObject(rdr:=rdr)
        Loop
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' Returns a count of the transaction commodities records for the specified commodity ID
    ''' that are linked to a transaction detail.
    ''' </summary>
    Public Shared Function CountByCommodityIdOnCurrent(ByVal strCommodityId As String) As Integer
        Dim strWhere As String = String.Empty
        strWhere = "[CommodityId] = " & DbString(strCommodityId) & " AND "
        strWhere = strWhere & "[TransactionDetailID] IS NOT NULL"
        Return Connection.Count("[TransactionCommodities]", strWhere)

    End Function

    ''' <summary>
    ''' Returns the total production quantity for a given commodity for a given crop year,
    ''' excluding opening balances.
    ''' </summary>
    Public Shared Function GetCommodityProductionQuantity(ByVal strCommodityId As String, _
                                                          ByVal intCropYear As Integer) As Decimal

        ' Returns a signed sum of detail quantities, not of the commodity rows' Amount values.
        ' Each matching detail's Quantity is multiplied by +1 or -1, depending on its account
        ' number and its Column value.
        Dim strSQL As String = String.Empty
        strSQL = "SELECT "
        ' For an account numbered 200000 to 499999, Column 'C' gives +1 and anything else gives
        ' -1. For any other account, 'D' gives +1 and anything else gives -1. For example, a
        ' detail on account 300000 in Column 'C' with Quantity 50 adds 50, while one on account
        ' 600000 in Column 'C' with Quantity 50 subtracts 50.
        strSQL = strSQL & "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Quantity]) AS SumQuantity "
        strSQL = strSQL & "FROM "
        ' The join links each detail to its transaction, its account and its commodity row. A
        ' detail without a matching commodity row for this commodity contributes nothing.
        strSQL = strSQL & "    Transactions, "
        strSQL = strSQL & "    TransactionDetails, "
        strSQL = strSQL & "    Accounts, "
        strSQL = strSQL & "    TransactionCommodities "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    Transactions.TransactionID = TransactionDetails.TransactionID AND "
        strSQL = strSQL & "    [TransactionDetails].[AccountID] = [Accounts].[AccountID] AND "
        ' Opening-balance transactions are excluded, and only details of type 'V' for the
        ' requested commodity and crop year are summed.
        strSQL = strSQL & "    Transactions.IsOpeningBalance = " & DbString(False) & " AND "
        strSQL = strSQL & "    TransactionDetails.TransactionDetailID = TransactionCommodities.TransactionDetailID AND "
        strSQL = strSQL & "    TransactionDetails.TransactionDetailType = " & DbString("V") & " AND "
        strSQL = strSQL & "    TransactionCommodities.CommodityId = " & DbString(strCommodityId) & " AND "
        strSQL = strSQL & "    TransactionCommodities.CropYear = " & DbString(intCropYear) & " "
        ' Every grouped column is fixed by the WHERE clause, so the query yields at most one row.
        ' When nothing matches it yields no row at all, and the returned value then depends on how
        ' GetItemDecimal handles an empty result.
        strSQL = strSQL & "GROUP BY "
        strSQL = strSQL & "    TransactionDetails.TransactionDetailType, "
        strSQL = strSQL & "    TransactionCommodities.CropYear, "
        strSQL = strSQL & "    TransactionCommodities.CommodityId "

        Return Connection.GetItemDecimal(strSQL)
    End Function

End Class
End Namespace
