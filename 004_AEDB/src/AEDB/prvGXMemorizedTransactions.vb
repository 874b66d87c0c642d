' Reads and writes rows of the MemorizedTransactions table by building SQL text from a
' clsGXMemorizedTransactions object's properties and handing it to the shared
' glbConnections.Connection. Every read path goes through GetSelectString, which fixes the column
' order that MapToObject relies on to turn each reader row back into an object. The list,
' dictionary, hashtable and single-row lookups differ only in the filter they pass and the
' collection they fill. Insert and Update return the affected-row count from Execute, and every
' public delete path ends in Delete, which removes the detail rows through
' prvGXMemorizedTransactionDetails before the header row.
Option Strict Off
Namespace AEDB
Class prvGXMemorizedTransactions

    ''' <summary>
    ''' Fills in missing keys, then inserts one row; the return value is the affected-row count from
    ''' Execute, so a caller such as QuickInsert treats anything above zero as success.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXMemorizedTransactions) As Integer
        Dim intRowsAffected As Integer
        Dim strSql As String

        ' Missing keys are generated here and written back onto obj, so after the call the caller
        ' can read the new RowID and MemorizedTransactionID; a key the caller has already set is
        ' kept as it is.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid()
        End If

        If obj.MemorizedTransactionID = String.Empty Then
            obj.MemorizedTransactionID = glbConnections.Connection.GetGuid()
        End If

        ' The column list here and the value list below must stay in the same order, seventeen
        ' entries each, or values land in the wrong columns.
        strSql = "INSERT INTO [MemorizedTransactions] ("
        strSql &= "[RowID],"
        strSql &= "[MemorizedTransactionID],"
        strSql &= "[TransactionName],"
        strSql &= "[TransactionType],"
        strSql &= "[Reference],"
        strSql &= "[BankAccountID],"
        strSql &= "[Description],"
        strSql &= "[Amount],"
        strSql &= "[ContactID],"
        strSql &= "[PSAContactID],"
        strSql &= "[IsCash],"
        strSql &= "[IsCheque],"
        strSql &= "[IsCreditCard],"
        strSql &= "[IsCharge],"
        strSql &= "[NameAndAddress],"
        strSql &= "[ScreenEnteredWith],"
        strSql &= "[PrintChecked]) VALUES ("
        strSql &= utlData.DbString(obj.RowID) & ","
        strSql &= utlData.DbString(obj.MemorizedTransactionID) & ","
        strSql &= utlData.DbString(obj.TransactionName) & ","
        strSql &= utlData.DbString(obj.TransactionType) & ","
        strSql &= utlData.DbString(obj.Reference) & ","
        ' The three link columns (BankAccountID, ContactID, PSAContactID) go through DbStringFK
        ' rather than DbString, the same formatter Update and the ByX filters use for these
        ' columns.
        strSql &= utlData.DbStringFK(obj.BankAccountID) & ","
        strSql &= utlData.DbString(obj.Description) & ","
        strSql &= utlData.DbString(obj.Amount) & ","
        strSql &= utlData.DbStringFK(obj.ContactID) & ","
        strSql &= utlData.DbStringFK(obj.PSAContactID) & ","
        strSql &= utlData.DbString(obj.IsCash) & ","
        strSql &= utlData.DbString(obj.IsCheque) & ","
        strSql &= utlData.DbString(obj.IsCreditCard) & ","
        strSql &= utlData.DbString(obj.IsCharge) & ","
        strSql &= utlData.DbString(obj.NameAndAddress) & ","
        strSql &= utlData.DbString(obj.ScreenEnteredWith) & ","
        strSql &= utlData.DbString(obj.PrintChecked) & ");"

        intRowsAffected = glbConnections.Connection.Execute(strSql)

        Return intRowsAffected

    End Function

    ''' <summary>
    ''' Rewrites every non-key column of the row matched by MemorizedTransactionID; RowID and
    ''' MemorizedTransactionID are not changed. The result is the affected-row count, so 0 means no
    ''' row had that key.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXMemorizedTransactions) As Integer
        Dim intRowsAffectedd As Integer
        Dim strSql As String

        strSql = "UPDATE [MemorizedTransactions] SET "
        strSql &= "[TransactionName] = " & utlData.DbString(obj.TransactionName) & ","
        strSql &= "[TransactionType] = " & utlData.DbString(obj.TransactionType) & ","
        strSql &= "[Reference] = " & utlData.DbString(obj.Reference) & ","
        strSql &= "[BankAccountID] = " & utlData.DbStringFK(obj.BankAccountID) & ","
        strSql &= "[Description] = " & utlData.DbString(obj.Description) & ","
        strSql &= "[Amount] = " & utlData.DbString(obj.Amount) & ","
        strSql &= "[ContactID] = " & utlData.DbStringFK(obj.ContactID) & ","
        strSql &= "[PSAContactID] = " & utlData.DbStringFK(obj.PSAContactID) & ","
        strSql &= "[IsCash] = " & utlData.DbString(obj.IsCash) & ","
        strSql &= "[IsCheque] = " & utlData.DbString(obj.IsCheque) & ","
        strSql &= "[IsCreditCard] = " & utlData.DbString(obj.IsCreditCard) & ","
        strSql &= "[IsCharge] = " & utlData.DbString(obj.IsCharge) & ","
        strSql &= "[NameAndAddress] = " & utlData.DbString(obj.NameAndAddress) & ","
        strSql &= "[ScreenEnteredWith] = " & utlData.DbString(obj.ScreenEnteredWith) & ","
        strSql &= "[PrintChecked] = " & utlData.DbString(obj.PrintChecked)
        ' The WHERE clause comes from GetPkWhereClause, so the update is limited to the row whose
        ' MemorizedTransactionID matches obj.
        strSql &= GetPkWhereClause(obj)

        intRowsAffectedd = glbConnections.Connection.Execute(strSql)

        Return intRowsAffectedd

    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        '
        'This private method is used to add the proper number of rows filter
        'to the SELECT statement.
        '
        Dim strSql As String = GetSelectString(strWhere, strOrderBy)

        ' Substring(7) drops the leading "SELECT " (six letters plus a space) produced by the base
        ' overload, so for intRows = 5 the text becomes "SELECT TOP(5) [RowID], ..." with the same
        ' filter and sort.
        strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)
        Return strSql

    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        '
        'This private method contains the base SQL statement for both strongly typed and
        'datareader based select statements including any joins to other classes
        'that are needed.
        '
        Dim strSql As String = "SELECT "
        strSql &= "[RowID], [MemorizedTransactionID], [TransactionName], [TransactionType], [Reference], [BankAccountID], [Description], [Amount], [ContactID], [PSAContactID], [IsCash], [IsCheque], [IsCreditCard], [IsCharge], [NameAndAddress], [ScreenEnteredWith], [PrintChecked] "
        strSql &= "FROM [MemorizedTransactions]"

        ' An empty or missing filter or sort string leaves that clause out, which is how the "All"
        ' methods below read the whole table.
        If Len(strWhere) > 0 Then
            strSql = strSql & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSql = strSql & " ORDER BY " & strOrderBy
        End If

        Return strSql

    End Function

    ''' <summary>
    ''' Counts rows with the given MemorizedTransactionID rather than loading them, and reports True
    ''' when at least one exists.
    ''' </summary>
    Public Shared Function Exists(ByVal strMemorizedTransactionID As String) As Boolean

        Dim strWhere As String = String.Empty

        strWhere = "[MemorizedTransactionID] = " & utlData.DbString(strMemorizedTransactionID)
        Return Count(strWhere) > 0

    End Function

    ''' <summary>
    ''' strWhere is passed as raw SQL text to the connection's Count, with no WHERE keyword added
    ''' here; CountAll passes an empty string for the whole table.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer

        Return glbConnections.Connection.Count("[MemorizedTransactions]", strWhere)

    End Function

    ''' <summary>
    ''' Returns the clause with its leading " WHERE " included, because Update appends it directly
    ''' after the last SET assignment.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXMemorizedTransactions) As String
        Dim strWhere As String = " WHERE "
        strWhere &= "[MemorizedTransactionID] = " & utlData.DbString(obj.MemorizedTransactionID)
        Return strWhere
    End Function

    ''' <summary>
    ''' Callers own the returned reader and must close it; the collection builders below close it
    ''' after their read loop.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Same as the two-argument overload but limited to intRows rows via the TOP form of
    ''' GetSelectString; used by GetTopList.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Ordinals 0 to 16 follow the column order written in GetSelectString (0 is RowID, 16 is
    ''' PrintChecked), so adding, removing or reordering a column there means renumbering these
    ''' lines.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXMemorizedTransactions
        Dim obj As New clsGXMemorizedTransactions
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.MemorizedTransactionID, 1)
        rdr.MapValue(obj.TransactionName, 2)
        rdr.MapValue(obj.TransactionType, 3)
        rdr.MapValue(obj.Reference, 4)
        rdr.MapValue(obj.BankAccountID, 5)
        rdr.MapValue(obj.Description, 6)
        rdr.MapValue(obj.Amount, 7)
        rdr.MapValue(obj.ContactID, 8)
        rdr.MapValue(obj.PSAContactID, 9)
        rdr.MapValue(obj.IsCash, 10)
        rdr.MapValue(obj.IsCheque, 11)
        rdr.MapValue(obj.IsCreditCard, 12)
        rdr.MapValue(obj.IsCharge, 13)
        rdr.MapValue(obj.NameAndAddress, 14)
        rdr.MapValue(obj.ScreenEnteredWith, 15)
        rdr.MapValue(obj.PrintChecked, 16)
        Return obj
    End Function

    ''' <summary>
    ''' Returns Nothing when the object fails its own IsValidForInsertUpdateGen check or when Insert
    ''' affects no rows; otherwise it returns the same object, now carrying any keys Insert
    ''' generated.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXMemorizedTransactions) As clsGXMemorizedTransactions
        If (Not obj.IsValidForInsertUpdateGen()) Then
            Return Nothing
        End If

        If Insert(obj) > 0 Then
            Return obj
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Keys the table by each object's GetListKey; Hashtable.Add throws if two rows produce the
    ''' same key.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim ht As New Hashtable
        Dim rdr As clsDbReader
        Dim obj As clsGXMemorizedTransactions
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            ' GetListKey is defined on clsGXMemorizedTransactions, so which value makes the key
            ' comes from that class.
            ht.Add(obj.GetListKey, obj)
        End While
        rdr.Close()
        Return ht
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim al As New ArrayList
        Dim rdr As clsDbReader
        Dim obj As clsGXMemorizedTransactions
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            al.Add(obj)
        End While
        rdr.Close()
        Return al
    End Function


    ''' <summary>
    ''' Returns rows in reader order, so the sort depends only on strOrderBy; an empty list comes
    ''' back when nothing matches.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXMemorizedTransactions)
        Dim List As New List(Of clsGXMemorizedTransactions)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            List.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return List
    End Function


    ''' <summary>
    ''' Same as GetList but capped at intRows rows; without an ORDER BY, which rows fall inside the
    ''' cap is up to the database.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXMemorizedTransactions)
        Dim List As New List(Of clsGXMemorizedTransactions)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            List.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return List
    End Function



    ''' <summary>
    ''' Whole table sorted by TransactionName.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXMemorizedTransactions)
        Dim List As New List(Of clsGXMemorizedTransactions)
        List = GetList("", "[TransactionName]")
        Return List
    End Function

    ''' <summary>
    ''' Builds a dictionary keyed by GetListKey; Dictionary.Add throws on a duplicate key, and the
    ''' Finally block still closes the reader in that case.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXMemorizedTransactions)
        Dim dt As New Dictionary(Of String, clsGXMemorizedTransactions)
        Dim rdr As clsDbReader
        Dim obj As clsGXMemorizedTransactions
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                obj = MapToObject(rdr)
                dt.Add(obj.GetListKey, obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Whole table sorted by TransactionName; a Dictionary does not keep that order as a guarantee.
    ''' </summary>
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXMemorizedTransactions)
        Dim dt As New Dictionary(Of String, clsGXMemorizedTransactions)
        dt = GetDictionary("", "[TransactionName]")
        Return dt
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' Returns Nothing for an empty key without querying; otherwise it returns the mapped row, or
    ''' Nothing if none matches.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strMemorizedTransactionID As String) As clsGXMemorizedTransactions
        Dim obj As clsGXMemorizedTransactions = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strMemorizedTransactionID = String.Empty Then
            Return Nothing
        End If

        strWhere = "[MemorizedTransactionID] = " & utlData.DbString(strMemorizedTransactionID)
        rdr = GetDataReader(strWhere, "")

        ' The loop keeps the last row read, so if the filter matched more than one row, the last
        ' one returned by the reader wins.
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' Unlike GetByKey, there is no empty check, so the query always runs; it returns Nothing when
    ''' no row matches and the last row read when several do.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXMemorizedTransactions
        Dim obj As clsGXMemorizedTransactions = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, "")

        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' Private so that header rows are removed only through Delete, which clears the detail rows
    ''' first.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strMemorizedTransactionID As String) As Integer
        Dim intRowsAffected As Integer
        Dim strSql As String

        strSql = "DELETE FROM [MemorizedTransactions] WHERE "
        strSql &= "[MemorizedTransactionID] = " & utlData.DbString(strMemorizedTransactionID)

        intRowsAffected = glbConnections.Connection.Execute(strSql)

        Return intRowsAffected
    End Function

    ''' <summary>
    ''' Returns only the header row count from DeleteByKey; the count of detail rows deleted is
    ''' discarded.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXMemorizedTransactions) As Integer

        ' Detail rows are removed before the header so that no details are left pointing at a
        ' deleted MemorizedTransactionID.
        prvGXMemorizedTransactionDetails.DeleteByMemorizedTransactionID(obj.MemorizedTransactionID)
        Return DeleteByKey(obj.MemorizedTransactionID)

    End Function

    ''' <summary>
    ''' Loads the matching rows first and deletes them one at a time through Delete so that each
    ''' one's details are removed too; with two matches, each deleting one header row, the result is
    ''' 2.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim rowCount As Integer
        Dim obj As clsGXMemorizedTransactions

        For Each obj In GetList(strWhere, "")
            rowCount += Delete(obj)
        Next

        Return rowCount
    End Function

    ''' <summary>
    ''' An empty filter makes DeleteWhere load and delete every row, details included.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer

        Return DeleteWhere("")
    End Function
    ''' <summary>
    ''' Count, list, dictionary and delete helpers for each link column build the filter with
    ''' DbStringFK, matching how Insert and Update write those columns.
    ''' </summary>
    Public Shared Function CountByBankAccountID(ByVal strBankAccountID As String) As Integer
        Return glbConnections.Connection.Count("[MemorizedTransactions]", "[BankAccountID] = " & utlData.DbStringFK(strBankAccountID))
    End Function

    Public Shared Function GetListByBankAccountID(ByVal strBankAccountID As String) As List(Of clsGXMemorizedTransactions)
        Return GetList("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID), "[TransactionName]")
    End Function

    ''' <summary>
    ''' The dictionary variants pass no sort, unlike the list variants, which sort by
    ''' TransactionName.
    ''' </summary>
    Public Shared Function GetDictionaryByBankAccountID(ByVal strBankAccountID As String) As Dictionary(Of String, clsGXMemorizedTransactions)
        Return GetDictionary("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID), "")
    End Function

    Public Shared Function DeleteByBankAccountID(ByVal strBankAccountID As String) As Integer
        Return DeleteWhere("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID))
    End Function

    Public Shared Function CountByContactID(ByVal strContactID As String) As Integer
        Return glbConnections.Connection.Count("[MemorizedTransactions]", "[ContactID] = " & utlData.DbStringFK(strContactID))
    End Function

    Public Shared Function GetListByContactID(ByVal strContactID As String) As List(Of clsGXMemorizedTransactions)
        Return GetList("[ContactID] = " & utlData.DbStringFK(strContactID), "[TransactionName]")
    End Function

    Public Shared Function GetDictionaryByContactID(ByVal strContactID As String) As Dictionary(Of String, clsGXMemorizedTransactions)
        Return GetDictionary("[ContactID] = " & utlData.DbStringFK(strContactID), "")
    End Function

    Public Shared Function DeleteByContactID(ByVal strContactID As String) As Integer
        Return DeleteWhere("[ContactID] = " & utlData.DbStringFK(strContactID))
    End Function

    Public Shared Function CountByPSAContactID(ByVal strPSAContactID As String) As Integer
        Return glbConnections.Connection.Count("[MemorizedTransactions]", "[PSAContactID] = " & utlData.DbStringFK(strPSAContactID))
    End Function

    Public Shared Function GetListByPSAContactID(ByVal strPSAContactID As String) As List(Of clsGXMemorizedTransactions)
        Return GetList("[PSAContactID] = " & utlData.DbStringFK(strPSAContactID), "[TransactionName]")
    End Function

    Public Shared Function GetDictionaryByPSAContactID(ByVal strPSAContactID As String) As Dictionary(Of String, clsGXMemorizedTransactions)
        Return GetDictionary("[PSAContactID] = " & utlData.DbStringFK(strPSAContactID), "")
    End Function

    Public Shared Function DeleteByPSAContactID(ByVal strPSAContactID As String) As Integer
        Return DeleteWhere("[PSAContactID] = " & utlData.DbStringFK(strPSAContactID))
    End Function

    ''' <summary>
    ''' Filters on both TransactionName and ScreenEnteredWith; if several rows match, the last one
    ''' read is returned, and Nothing if none do.
    ''' </summary>
    Public Shared Function GetByTransactionNameScreenEnteredWith(ByVal strTransactionName As String, ByVal strScreenEnteredWith As String) As clsGXMemorizedTransactions
        Dim obj As clsGXMemorizedTransactions = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[TransactionName] = " & utlData.DbString(strTransactionName) & " AND "
        strWhere &= "[ScreenEnteredWith] = " & utlData.DbString(strScreenEnteredWith)
        rdr = GetDataReader(strWhere, "")

        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' Matches a transaction whose own BankAccountID is the account, or any transaction with at
    ''' least one MemorizedTransactionDetails row whose AccountID is the account. The account is
    ''' formatted with DbString here, not DbStringFK.
    ''' </summary>
    Public Shared Function GetListContainingAccount(ByVal strAccountID As String) As List(Of clsGXMemorizedTransactions)
        Dim strWhere As String = "[BankAccountID] = " & utlData.DbString(strAccountID) & " OR "
        strWhere &= "[MemorizedTransactionID] IN (SELECT [MemorizedTransactionID] FROM [MemorizedTransactionDetails] WHERE [AccountID] = " & utlData.DbString(strAccountID) & ")"
        Return GetList(strWhere, "")
    End Function

    ''' <summary>
    ''' Sorted by TransactionName.
    ''' </summary>
    Public Shared Function GetListByScreenEnteredWith(strScreenEnteredWith As String) As List(Of clsGXMemorizedTransactions)
        Return GetList("[ScreenEnteredWith] = " & utlData.DbString(strScreenEnteredWith), "[TransactionName]")
    End Function
End Class
End Namespace
