' Reads and writes rows of the MemorizedTransactions table by building SQL text through string
' concatenation and running it on the shared glbConnections.Connection. Every read goes through
' one SELECT builder, and the positional indexes in MapToObject must follow that builder's column
' order. The hash table, array list, list and dictionary methods all loop a reader through
' MapToObject. Insert, Update and Delete each record the change in mgrGXSynchronizationLog keyed
' by the row's RowID, and Delete removes the rows held by prvGXMemorizedTransactionDetails before
' the header row. Filtered deletes load the matching objects first and delete them one by one, so
' each row gets its child cleanup and its own log entry.
Option Explicit On


'***********************************************************************************
'prvGXMemorizedTransactions
'***********************************************************************************
'
' Description: Provider class for MemorizedTransactions table.
'
'***********************************************************************************
Friend Class prvGXMemorizedTransactions

    '***********************************************************************************
    ' Insert
    '***********************************************************************************
    '
    ' Description: Inserts obj into the database.
    '              New RowID, MemorizedTransactionID set in obj and values persisted.
    '
    '***********************************************************************************
    Public Overloads Shared Function Insert(ByRef obj As clsGXMemorizedTransactions) As Integer

        ' Insert fills in any missing identifiers, writes all eighteen columns in one INSERT, then
        ' logs the insert. obj is changed in place, so a caller passing a new object can read the
        ' generated RowID and MemorizedTransactionID after the call.
        Dim strSQL As String
        Dim rtn As Integer

        ' if RowID was not assigned, assign a new ID
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
        ' if MemorizedTransactionID was not assigned, assign a new ID
        If obj.MemorizedTransactionID = String.Empty Then obj.MemorizedTransactionID = glbConnections.Connection.GetGuid

        ' The column list and the value list below are paired by position, so a column added,
        ' removed or moved in one list must be matched at the same place in the other.
        strSQL = "INSERT INTO [MemorizedTransactions] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[MemorizedTransactionID],"
        strSQL = strSQL & "[TransactionName],"
        strSQL = strSQL & "[TransactionType],"
        strSQL = strSQL & "[Reference],"
        strSQL = strSQL & "[BankAccountID],"
        strSQL = strSQL & "[Description],"
        strSQL = strSQL & "[Amount],"
        strSQL = strSQL & "[ContactID],"
        strSQL = strSQL & "[PSAContactID],"
        strSQL = strSQL & "[IsCash],"
        strSQL = strSQL & "[IsCheque],"
        strSQL = strSQL & "[IsCreditCard],"
        strSQL = strSQL & "[IsCharge],"
        strSQL = strSQL & "[NameAndAddress],"
        strSQL = strSQL & "[ScreenEnteredWith],"
        strSQL = strSQL & "[PrintChecked],"
        strSQL = strSQL & "[Memo]) VALUES ("

        ' Each value is turned into SQL text by utlData. The three foreign-key columns,
        ' BankAccountID, ContactID and PSAContactID, go through DbStringFK, and all other values,
        ' including Amount and the Is flags, go through DbString.
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.MemorizedTransactionID) & ","
        strSQL = strSQL & utlData.DbString(obj.TransactionName) & ","
        strSQL = strSQL & utlData.DbString(obj.TransactionType) & ","
        strSQL = strSQL & utlData.DbString(obj.Reference) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.BankAccountID) & ","
        strSQL = strSQL & utlData.DbString(obj.Description) & ","
        strSQL = strSQL & utlData.DbString(obj.Amount) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.ContactID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.PSAContactID) & ","
        strSQL = strSQL & utlData.DbString(obj.IsCash) & ","
        strSQL = strSQL & utlData.DbString(obj.IsCheque) & ","
        strSQL = strSQL & utlData.DbString(obj.IsCreditCard) & ","
        strSQL = strSQL & utlData.DbString(obj.IsCharge) & ","
        strSQL = strSQL & utlData.DbString(obj.NameAndAddress) & ","
        strSQL = strSQL & utlData.DbString(obj.ScreenEnteredWith) & ","
        strSQL = strSQL & utlData.DbString(obj.PrintChecked) & ","
        strSQL = strSQL & utlData.DbString(obj.Memo) & ");"

        ' The value returned is whatever the connection's Execute reports for this statement, and
        ' it is handed back unchanged to the caller.
        rtn = glbConnections.Connection.Execute(strSQL)

        ' The synchronization entry is written only after Execute returns, and it is keyed by
        ' RowID rather than by MemorizedTransactionID. If Execute throws, no entry is logged.
        Call mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.MemorizedTransactions, obj.RowID)

        Return rtn

    End Function


    '***********************************************************************************
    ' Update
    '***********************************************************************************
    '
    ' Description: Updates row in database with obj values.
    '
    '***********************************************************************************
    Public Overloads Shared Function Update(ByRef obj As clsGXMemorizedTransactions) As Integer

        ' Update rewrites every non-key column from obj. RowID and MemorizedTransactionID are
        ' never set, so the row is located by MemorizedTransactionID and keeps its stored RowID.
        Dim strSQL As String
        Dim rtn As Integer

        strSQL = "UPDATE [MemorizedTransactions] SET "
        strSQL = strSQL & "[TransactionName] = " & utlData.DbString(obj.TransactionName) & ","
        strSQL = strSQL & "[TransactionType] = " & utlData.DbString(obj.TransactionType) & ","
        strSQL = strSQL & "[Reference] = " & utlData.DbString(obj.Reference) & ","
        strSQL = strSQL & "[BankAccountID] = " & utlData.DbStringFK(obj.BankAccountID) & ","
        strSQL = strSQL & "[Description] = " & utlData.DbString(obj.Description) & ","
        strSQL = strSQL & "[Amount] = " & utlData.DbString(obj.Amount) & ","
        strSQL = strSQL & "[ContactID] = " & utlData.DbStringFK(obj.ContactID) & ","
        strSQL = strSQL & "[PSAContactID] = " & utlData.DbStringFK(obj.PSAContactID) & ","
        strSQL = strSQL & "[IsCash] = " & utlData.DbString(obj.IsCash) & ","
        strSQL = strSQL & "[IsCheque] = " & utlData.DbString(obj.IsCheque) & ","
        strSQL = strSQL & "[IsCreditCard] = " & utlData.DbString(obj.IsCreditCard) & ","
        strSQL = strSQL & "[IsCharge] = " & utlData.DbString(obj.IsCharge) & ","
        strSQL = strSQL & "[NameAndAddress] = " & utlData.DbString(obj.NameAndAddress) & ","
        strSQL = strSQL & "[ScreenEnteredWith] = " & utlData.DbString(obj.ScreenEnteredWith) & ","
        strSQL = strSQL & "[PrintChecked] = " & utlData.DbString(obj.PrintChecked) & ","
        ' Memo is the last SET item and has no trailing comma, because the WHERE clause is
        ' appended directly after it.
        strSQL = strSQL & "[Memo] = " & utlData.DbString(obj.Memo)
        ' The clause from GetPkWhereClause begins with a space, which separates it from the Memo
        ' value just written.
        strSQL = strSQL & GetPkWhereClause(obj)

        rtn = glbConnections.Connection.Execute(strSQL)
        ' The log uses obj.RowID exactly as the caller supplied it, since Update neither reads nor
        ' writes RowID in the database.
        Call mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.MemorizedTransactions, obj.RowID)
        Return rtn

    End Function


    ''' <summary>
    ''' Builds a row-limited query by reusing the two-argument builder and splicing TOP in after its
    ''' keyword. For intRows 5 the result starts with "SELECT TOP(", then DbString(5), then ")
    ''' [RowID], [MemorizedTransactionID], ...", and any WHERE and ORDER BY are kept.
    ''' </summary>
    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strSelect As String

        strSelect = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops exactly the seven characters of "SELECT ", so this splice depends on
        ' the other overload starting with that prefix. A different prefix would cut into the
        ' column list.
        strSelect = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSelect.Substring(7)

        Return strSelect

    End Function


    '***********************************************************************************
    ' GetSelectString
    '***********************************************************************************
    '
    ' Description: Builds a select statement from parameters.
    '
    '***********************************************************************************
    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        ' Every read in this class uses this column list, and its order fixes the indexes 0 to 17
        ' that MapToObject reads.
        Dim strSelect As String

        strSelect = "SELECT "
        strSelect = strSelect & "[RowID], [MemorizedTransactionID], [TransactionName], [TransactionType], [Reference], [BankAccountID], [Description], [Amount], [ContactID], [PSAContactID], [IsCash], [IsCheque], [IsCreditCard], [IsCharge], [NameAndAddress], [ScreenEnteredWith], [PrintChecked], [Memo] "
        strSelect = strSelect & "FROM [MemorizedTransactions]"

        ' WHERE and ORDER BY are added only for non-empty arguments, and Len returns 0 for both an
        ' empty string and Nothing. Both arguments are inserted as raw SQL text, so callers pass
        ' them already quoted, as the By methods below do with utlData.
        If Len(strWhere) > 0 Then strSelect = strSelect & " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSelect = strSelect & " ORDER BY " & strOrderBy

        Return strSelect

    End Function


    '***********************************************************************************
    ' Exists
    '***********************************************************************************
    '
    ' Description: Returns true if row with primary key exists.
    '
    '***********************************************************************************
    Public Overloads Shared Function Exists(ByVal strMemorizedTransactionID As String) As Boolean
        Dim strWhere As String = String.Empty
        ' Returns True for one or more matching rows. It is built on Count, with the key quoted by
        ' DbString.
        Return (Count("[MemorizedTransactionID] = " & utlData.DbString(strMemorizedTransactionID)) > 0)
    End Function

    Public Overloads Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' Unlike Exists, this needs exactly one match. Zero rows, or two rows sharing the same
        ' RowID, both return False.
        Return (glbConnections.Connection.Count("[MemorizedTransactions]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
    End Function

    '***********************************************************************************
    ' Count
    '***********************************************************************************
    '
    ' Description: Returns count of records in the collection.
    '
    '***********************************************************************************
    Public Shared Function Count(ByVal strWhere As String) As Integer
        ' The filter text is passed straight to the connection's Count together with the table
        ' name. CountAll passes an empty string here.
        Return glbConnections.Connection.Count("[MemorizedTransactions]", strWhere)
    End Function

    '***********************************************************************************
    ' GetPkWhereClause
    '***********************************************************************************
    '
    ' Description: Builds a where clause to be added to the update statement.
    '
    '***********************************************************************************
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXMemorizedTransactions) As String
        ' The leading space lets this clause be appended directly to a statement. Only
        ' MemorizedTransactionID picks the row.
        Return " WHERE " & "[MemorizedTransactionID] = " & utlData.DbString(obj.MemorizedTransactionID)
    End Function

    '***********************************************************************************
    ' GetDataReader
    '***********************************************************************************
    '
    ' Description: Returns a DataReader object.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        ' The caller owns the returned reader and must close it, as every collection method here
        ' does after its loop.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Row-limited variant used by GetTopList, with intRows placed in the TOP clause.
    ''' </summary>
    Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    '***********************************************************************************
    ' GetDataSet
    '***********************************************************************************
    '
    ' Description: Returns a DataSet object.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        ' Uses the same SELECT text as the readers, so the DataSet's columns arrive in the order
        ' MapToObject expects.
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    '***********************************************************************************
    ' MapToObject
    '***********************************************************************************
    '
    ' Description: Maps a reader object to the class.
    '
    '***********************************************************************************
    Public Overloads Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXMemorizedTransactions
        ' Reads the current row of rdr by column position. It must be called after a successful
        ' Read, and only on readers built from GetSelectString, whose column list fixes indexes 0
        ' to 17.
        Dim obj As clsGXMemorizedTransactions

        obj = New clsGXMemorizedTransactions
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
        rdr.MapValue(obj.Memo, 17)

        Return obj

    End Function

    '***********************************************************************************
    ' GetHashTable
    '***********************************************************************************
    '
    ' Description: Returns a hashtable keyed by ListKey. Can be called with empty string
    '              values for get all.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        ' Keys come from obj.GetListKey, and Hashtable.Add throws ArgumentException on a repeated
        ' key. The Finally block still closes the reader when that happens.
        Dim rdr As clsDbReader
        Dim obj As clsGXMemorizedTransactions
        Dim hash As Hashtable

        hash = New Hashtable
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read
                obj = MapToObject(rdr)
                hash.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try

        Return hash
    End Function

    '***********************************************************************************
    ' GetArrayList
    '***********************************************************************************
    '
    ' Description: Returns a ArrayList of class objects. Can be called with empty string
    '              values for get all.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        ' Returns an empty ArrayList when no rows match. The reader is closed once the loop ends.
        Dim rdr As clsDbReader
        Dim obj As clsGXMemorizedTransactions
        Dim array As ArrayList

        array = New ArrayList
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            array.Add(obj)
        Loop
        rdr.Close()

        Return array
    End Function

    '***********************************************************************************
    ' GetList
    '***********************************************************************************
    '
    ' Description: Returns a List(Of) class objects. Can be called with empty string
    '              values for get all.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXMemorizedTransactions)
        ' Rows come in the order given by strOrderBy, or in the database's own order when it is
        ' empty.
        Dim rdr As clsDbReader
        Dim list As List(Of clsGXMemorizedTransactions)

        list = New List(Of clsGXMemorizedTransactions)
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            list.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return list
    End Function

    ''' <summary>
    ''' Returns at most intRows objects, using the TOP overload of GetDataReader.
    ''' </summary>
    Public Overloads Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXMemorizedTransactions)
        Dim rdr As clsDbReader
        Dim list As List(Of clsGXMemorizedTransactions)

        list = New List(Of clsGXMemorizedTransactions)
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            list.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return list
    End Function

    Public Overloads Shared Function GetListAll() As List(Of clsGXMemorizedTransactions)
        ' Every row, sorted by TransactionName.
        Return GetList("", "[TransactionName]")
    End Function


    '***********************************************************************************
    ' GetDictionary
    '***********************************************************************************
    '
    ' Description: Returns a Dictionary(Of string, class object) of class objects keyed
    '              by ListKey. Can be called with empty string
    '              values for get all.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXMemorizedTransactions)
        ' Dictionary.Add throws ArgumentException when two rows give the same GetListKey, so keys
        ' must be unique within the selected rows. Finally closes the reader either way.
        Dim rdr As clsDbReader
        Dim obj As clsGXMemorizedTransactions
        Dim dic As Dictionary(Of String, clsGXMemorizedTransactions)

        dic = New Dictionary(Of String, clsGXMemorizedTransactions)
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read
                obj = MapToObject(rdr)
                dic.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try

        Return dic
    End Function

    Public Overloads Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXMemorizedTransactions)
        ' Loads every row. Ordering by TransactionName affects only the order in which entries are
        ' added, not lookups.
        Return GetDictionary("", "[TransactionName]")
    End Function

    Public Overloads Shared Function CountAll() As Integer
        ' An empty filter makes Count cover the whole table.
        Return Count("")
    End Function

    '***********************************************************************************
    ' GetByKey
    '***********************************************************************************
    '
    ' Description: Returns class object for passed primary key values.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetByKey( _
        ByVal strMemorizedTransactionID As String) As clsGXMemorizedTransactions
        ' An empty key returns Nothing without running a query. Otherwise the result is Nothing
        ' when no row matches, and when several rows match the loop keeps the last one read.
        Dim rdr As clsDbReader
        Dim obj As clsGXMemorizedTransactions
        Dim strWhere As String = String.Empty

        obj = Nothing

        If strMemorizedTransactionID = String.Empty Then
            Return Nothing
        End If

        rdr = GetDataReader("[MemorizedTransactionID] = " & utlData.DbString(strMemorizedTransactionID), "")

        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function


    Public Overloads Shared Function GetByRowID( _
        ByVal strRowID As String) As clsGXMemorizedTransactions

        Dim rdr As clsDbReader
        ' Unlike GetByKey, there is no empty-string check, so an empty RowID still runs a query.
        ' The loop returns the last matching row, or Nothing.
        Dim obj As clsGXMemorizedTransactions = Nothing
        Dim strWhere As String = String.Empty

        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")

        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function


    '***********************************************************************************
    ' DeleteByKey
    '***********************************************************************************
    '
    ' Description: Deletes database row with passed values.
    '
    '***********************************************************************************
    Private Overloads Shared Function DeleteByKey( _
        ByVal strMemorizedTransactionID As String) As Integer
        ' Removes only the header row by MemorizedTransactionID, with no child cleanup and no log
        ' entry. Being private, it is reached only through Delete, which adds both.
        Dim strSQL As String

        strSQL = "DELETE FROM [MemorizedTransactions] WHERE "
        strSQL = strSQL & "[MemorizedTransactionID] = " & utlData.DbString(strMemorizedTransactionID)

        Return glbConnections.Connection.Execute(strSQL)
    End Function

    '***********************************************************************************
    ' Delete
    '***********************************************************************************
    '
    ' Description: Deletes database row using the object primary key values.
    '
    '***********************************************************************************
    Public Overloads Shared Function Delete(ByRef obj As clsGXMemorizedTransactions) As Integer
        Dim rtn As Integer


        ' Detail rows go first, then the header row. The count this call returns is not added to
        ' rtn.
        prvGXMemorizedTransactionDetails.DeleteByMemorizedTransactionID(obj.MemorizedTransactionID)

        ' rtn holds only the result of the header delete.
        rtn = DeleteByKey(obj.MemorizedTransactionID)
        ' Logged after both deletes and keyed by obj.RowID, so the object passed in must carry the
        ' row's RowID and not just its MemorizedTransactionID.
        Call mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.MemorizedTransactions, obj.RowID)

        Return rtn
    End Function

    '***********************************************************************************
    ' DeleteWhere
    '***********************************************************************************
    '
    ' Description: Deletes database rows based on where clause.
    '              This is implemented by getting the list of objects to be deleted
    '              and then calling delete for each of those objects.
    '
    '***********************************************************************************
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        ' intRows starts at the Integer default of 0. All matching rows are loaded in full before
        ' any delete runs.
        Dim intRows As Integer
        Dim list As List(Of clsGXMemorizedTransactions)
        Dim obj As clsGXMemorizedTransactions

        list = GetList(strWhere, "")
        For Each obj In list
            ' Each object goes through Delete, so its detail rows are removed and a log entry is
            ' written. The total sums Delete's results: three matches that each return 1 give 3.
            intRows = intRows + Delete(obj)
        Next
        Return intRows

    End Function

    Public Shared Function DeleteAll() As Integer
        ' An empty filter selects every row, so this empties the table one row at a time, with
        ' child cleanup and logging for each row.
        Return DeleteWhere("")
    End Function

    Public Shared Function CountByBankAccountID(ByVal strBankAccountID As String) As Integer
        ' The By methods for BankAccountID, ContactID and PSAContactID quote the ID with
        ' DbStringFK, the same helper these columns use on insert and update.
        Return glbConnections.Connection.Count("[MemorizedTransactions]", "[BankAccountID] = " & utlData.DbStringFK(strBankAccountID))
    End Function

    Public Shared Function GetListByBankAccountID(ByVal strBankAccountID As String) As List(Of clsGXMemorizedTransactions)
        ' Lists from the By methods are sorted by TransactionName. The matching dictionaries pass
        ' no ordering.
        Return GetList("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID), "[TransactionName]")
    End Function

    Public Shared Function GetDictionaryByBankAccountID(ByVal strBankAccountID As String) As Dictionary(Of String, clsGXMemorizedTransactions)
        Return GetDictionary("[BankAccountID] = " & utlData.DbStringFK(strBankAccountID), "")
    End Function

    Public Shared Function DeleteByBankAccountID(ByVal strBankAccountID As String) As Integer
        ' Goes through DeleteWhere, so each matching row is deleted along with its details and
        ' logged.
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
    ''' Matches on both TransactionName and ScreenEnteredWith. It returns the last matching row
    ''' read, or Nothing when none match.
    ''' </summary>
    Public Shared Function GetByTransactionNameScreenEnteredWith(ByVal strTransactionName As String, ByVal strScreenEnteredWith As String) As clsGXMemorizedTransactions

        Dim rdr As clsDbReader
        Dim obj As clsGXMemorizedTransactions = Nothing
        Dim strWhere As String = String.Empty

        rdr = GetDataReader("[TransactionName] = " & utlData.DbString(strTransactionName) & " AND " _
                          & "[ScreenEnteredWith] = " & utlData.DbString(strScreenEnteredWith), "")

        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function

    Public Shared Function GetListContainingAccount(ByVal strAccountID As String) As List(Of clsGXMemorizedTransactions)
        ' Returns rows whose own BankAccountID equals strAccountID, plus rows with at least one
        ' MemorizedTransactionDetails entry for that AccountID. A row matching both ways still
        ' appears once, since it is one table row. Both comparisons quote with DbString, and the
        ' result is unordered.
        Return GetList("[BankAccountID] = " & utlData.DbString(strAccountID) _
                        & " OR [MemorizedTransactionID] IN " _
                        & "(SELECT [MemorizedTransactionID] FROM [MemorizedTransactionDetails] WHERE [AccountID] = " & utlData.DbString(strAccountID) & ")", "")
    End Function


    Public Shared Function GetListByScreenEnteredWith(ByVal strScreenEnteredWith As String) As List(Of clsGXMemorizedTransactions)
        ' Sorted by TransactionName.
        Return GetList("[ScreenEnteredWith] = " & utlData.DbString(strScreenEnteredWith), "[TransactionName]")
    End Function

End Class
