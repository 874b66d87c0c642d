''' <summary>
''' Provides shared data access for the Contacts table by building SQL text from a clsGXContacts
''' object's values and running it through glbConnections.Connection. Reads share one column list
''' from GetSelectString, whose column order MapToObject depends on when it copies each row into a
''' new object. Insert, Update and Delete each write a synchronization log entry through
''' mgrGXSynchronizationLog.Log keyed by the object's RowID, while rows are located by ContactID.
''' Merge repoints references held in other tables from one ContactID to another. The
''' contact-specific helpers filter on the three active flags, and GetListWithBalance also attaches
''' each contact's balance.
''' </summary>
Friend Class prvGXContacts

#Region " Insert Functions "
    '---------------------------------------------------------------------------------------
    ' Procedure : Insert
    ' DateTime  : 11/08/2009 13:49
    ' Purpose   : Inserts a record into Contacts.
    '---------------------------------------------------------------------------------------
    '
    Public Shared Function Insert(ByRef obj As clsGXContacts) As Integer
        ' Holds the affected-row count from Execute, which is returned unchanged after the log
        ' call.
        Dim intRows As Integer

        ' In VB, comparing a Nothing string with "=" to String.Empty is True, so both a Nothing
        ' and an empty RowID get a new value from GetGuid. Because obj is ByRef, the caller sees
        ' the generated key after the call. A RowID that is already set is kept as given.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If

        ' ContactID is filled independently of RowID, so a new contact normally gets two separate
        ' GetGuid values: one used as the key for updates and deletes, the other used for the sync
        ' log.
        If obj.ContactID = String.Empty Then
            obj.ContactID = glbConnections.Connection.GetGuid
        End If

        ' Insert the new record into the database
        Dim strSql As String

        ' initialize the INSERT statement
        strSql = "INSERT INTO [Contacts] ("
        ' The 25 column names here must stay in the same order as the 25 values appended below. A
        ' column added or moved on one side only would put values into the wrong columns.
        strSql &= "[RowID],"
        strSql &= "[ContactID],"
        strSql &= "[FirstName],"
        strSql &= "[LastName],"
        strSql &= "[CompanyName],"
        strSql &= "[ChequeDisplayName],"
        strSql &= "[Address1],"
        strSql &= "[Address2],"
        strSql &= "[City],"
        strSql &= "[Province],"
        strSql &= "[PostalCode],"
        strSql &= "[PhoneNumber],"
        strSql &= "[CellPhoneNumber],"
        strSql &= "[FaxNumber],"
        strSql &= "[EMail],"
        strSql &= "[ContactName],"
        strSql &= "[Notes],"
        strSql &= "[CreditLimit],"
        strSql &= "[LastReceivablesStatementDate],"
        strSql &= "[IsActiveCustomer],"
        strSql &= "[IsActiveSupplier],"
        strSql &= "[IsActivePersonal],"
        strSql &= "[DefaultIncomeAccountID],"
        strSql &= "[DefaultExpenseAccountID],"
        strSql &= "[Language]) VALUES ("

        ' Every value is formatted by DbString before concatenation, except the two account IDs
        ' further down.
        strSql &= DbString(obj.RowID) & ","
        strSql &= DbString(obj.ContactID) & ","
        strSql &= DbString(obj.FirstName) & ","
        strSql &= DbString(obj.LastName) & ","
        strSql &= DbString(obj.CompanyName) & ","
        strSql &= DbString(obj.ChequeDisplayName) & ","
        strSql &= DbString(obj.Address1) & ","
        strSql &= DbString(obj.Address2) & ","
        strSql &= DbString(obj.City) & ","
        strSql &= DbString(obj.Province) & ","
        strSql &= DbString(obj.PostalCode) & ","
        strSql &= DbString(obj.PhoneNumber) & ","
        strSql &= DbString(obj.CellPhoneNumber) & ","
        strSql &= DbString(obj.FaxNumber) & ","
        strSql &= DbString(obj.EMail) & ","
        strSql &= DbString(obj.ContactName) & ","
        strSql &= DbString(obj.Notes) & ","
        strSql &= DbString(obj.CreditLimit) & ","
        strSql &= DbString(obj.LastReceivablesStatementDate) & ","
        strSql &= DbString(obj.IsActiveCustomer) & ","
        strSql &= DbString(obj.IsActiveSupplier) & ","
        strSql &= DbString(obj.IsActivePersonal) & ","
        ' The two account foreign keys go through DbStringFK. The FK count, list and delete
        ' helpers below use the same helper for these columns.
        strSql &= DbStringFK(obj.DefaultIncomeAccountID) & ","
        strSql &= DbStringFK(obj.DefaultExpenseAccountID) & ","
        strSql &= DbString(obj.Language) & ");"

        ' execute the statement
        intRows = glbConnections.Connection.Execute(strSql)

        ' The Insert log entry is written whatever row count Execute returned, and it carries
        ' RowID, not ContactID.
        Call mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.Contacts, obj.RowID)

        Return intRows
    End Function
#End Region

#Region " Update Functions "
    '---------------------------------------------------------------------------------------
    ' Procedure : Update
    ' DateTime  : 11/08/2009 13:49
    ' Purpose   : Updates a record from Contacts.
    '---------------------------------------------------------------------------------------
    '
    Public Shared Function Update(ByRef obj As clsGXContacts) As Integer
        ' Receives the affected-row count from Execute. Zero means no row had the object's
        ' ContactID.
        Dim intRows As Integer

        ' Update the database record
        Dim strSql As String

        ' initialize the UPDATE statement
        strSql = "UPDATE [Contacts] SET "
        ' Every column except RowID and ContactID is rewritten. ContactID only selects the row
        ' through GetPkWhereClause, so changing obj.ContactID before calling Update targets a
        ' different row rather than renaming this one. RowID is never changed by an update.
        strSql &= "[FirstName] = " & DbString(obj.FirstName) & ","
        strSql &= "[LastName] = " & DbString(obj.LastName) & ","
        strSql &= "[CompanyName] = " & DbString(obj.CompanyName) & ","
        strSql &= "[ChequeDisplayName] = " & DbString(obj.ChequeDisplayName) & ","
        strSql &= "[Address1] = " & DbString(obj.Address1) & ","
        strSql &= "[Address2] = " & DbString(obj.Address2) & ","
        strSql &= "[City] = " & DbString(obj.City) & ","
        strSql &= "[Province] = " & DbString(obj.Province) & ","
        strSql &= "[PostalCode] = " & DbString(obj.PostalCode) & ","
        strSql &= "[PhoneNumber] = " & DbString(obj.PhoneNumber) & ","
        strSql &= "[CellPhoneNumber] = " & DbString(obj.CellPhoneNumber) & ","
        strSql &= "[FaxNumber] = " & DbString(obj.FaxNumber) & ","
        strSql &= "[EMail] = " & DbString(obj.EMail) & ","
        strSql &= "[ContactName] = " & DbString(obj.ContactName) & ","
        strSql &= "[Notes] = " & DbString(obj.Notes) & ","
        strSql &= "[CreditLimit] = " & DbString(obj.CreditLimit) & ","
        strSql &= "[LastReceivablesStatementDate] = " & DbString(obj.LastReceivablesStatementDate) & ","
        strSql &= "[IsActiveCustomer] = " & DbString(obj.IsActiveCustomer) & ","
        strSql &= "[IsActiveSupplier] = " & DbString(obj.IsActiveSupplier) & ","
        strSql &= "[IsActivePersonal] = " & DbString(obj.IsActivePersonal) & ","
        strSql &= "[DefaultIncomeAccountID] = " & DbStringFK(obj.DefaultIncomeAccountID) & ","
        strSql &= "[DefaultExpenseAccountID] = " & DbStringFK(obj.DefaultExpenseAccountID) & ","
        ' This last assignment has no trailing comma because GetPkWhereClause's result starts with
        ' " WHERE " and is appended directly after it.
        strSql &= "[Language] = " & DbString(obj.Language)
        ' The update is keyed on ContactID alone.
        strSql &= GetPkWhereClause(obj)

        ' execute the statement
        intRows = glbConnections.Connection.Execute(strSql)

        ' The log receives the RowID held in memory on the object, not a value read back from the
        ' table.
        Call mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.Contacts, obj.RowID)

        Return intRows
    End Function
#End Region

#Region " SELECT String "
    '-------------------------------------------------------------------------------
    ' GetSelectString
    ' Inputs:               Where/OrderBy
    ' Returns:              String
    '-------------------------------------------------------------------------------
    '
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        ' Builds the normal statement, then swaps its first 7 characters ("SELECT" plus the space)
        ' for a TOP prefix. The result reads "SELECT TOP(" + DbString(intRows) + ") [RowID], ...".
        ' This works only while the two-argument overload starts with exactly "SELECT ".
        Dim strSql As String
        strSql = GetSelectString(strWhere, strOrderBy)
        strSql = "SELECT TOP(" & DbString(intRows) & ") " & strSql.Substring(7)
        Return strSql
    End Function

    ''' <summary>
    ''' The column order in this list fixes the ordinals 0 to 24 that MapToObject reads. Adding,
    ''' removing or reordering a column here needs the same change there.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSql As String = "SELECT "

        strSql &= "[RowID], [ContactID], [FirstName], [LastName], [CompanyName], [ChequeDisplayName], [Address1], [Address2], [City], [Province], [PostalCode], [PhoneNumber], [CellPhoneNumber], [FaxNumber], [EMail], [ContactName], [Notes], [CreditLimit], [LastReceivablesStatementDate], [IsActiveCustomer], [IsActiveSupplier], [IsActivePersonal], [DefaultIncomeAccountID], [DefaultExpenseAccountID], [Language] "
        strSql &= "FROM [Contacts]"

        ' Len returns 0 for both Nothing and "", so either value skips the WHERE clause. Otherwise
        ' strWhere is inserted as raw SQL text exactly as given.
        If Len(strWhere) > 0 Then
            strSql &= " WHERE " & strWhere
        End If

        ' ORDER BY is added only for a non-empty strOrderBy. Without it, no order is requested.
        If Len(strOrderBy) > 0 Then
            strSql &= " ORDER BY " & strOrderBy
        End If

        Return strSql
    End Function

#End Region

#Region " Exists Functions "
    '---------------------------------------------------------------------------------------
    ' Procedure : Exists
    ' DateTime  : 11/08/2009 13:49
    ' Purpose   : Does the record exist?
    '---------------------------------------------------------------------------------------
    '
    Public Overloads Shared Function Exists(ByVal strContactID As String) As Boolean
        Dim strMethodName As String = String.Empty

        ' Returns True when one or more rows have this ContactID.
        Return Count("[ContactID] = " & DbString(strContactID)) > 0
    End Function

    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' Unlike Exists, this is True only when exactly one row matches, so both zero and two or
        ' more matches give False. The RowID is formatted with DbStringFK here.
        Return glbConnections.Connection.Count("[Contacts]", "[RowID] = " & DbStringFK(strRowID)) = 1
    End Function
#End Region

#Region " Count Functions "
    '---------------------------------------------------------------------------------------
    ' Procedure : Count
    ' DateTime  : 11/08/2009 13:49
    ' Purpose   : Count the records
    '---------------------------------------------------------------------------------------
    '
    Public Shared Function Count(ByVal strWhere As String) As Integer
        ' Passes strWhere as-is to the connection's Count for the Contacts table. Exists and
        ' CountAll both go through this method.
        Return glbConnections.Connection.Count("[Contacts]", strWhere)
    End Function
#End Region

#Region " GetPKWhereClause "
    ''' <summary>
    ''' The primary key used by Update is ContactID alone. The returned text starts with a space so
    ''' it can be appended directly after the SET list.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXContacts) As String
        Dim strWhere As String

        strWhere = " WHERE " &
            "[ContactID] = " & DbString(obj.ContactID)

        Return strWhere
    End Function

#End Region

#Region " GetDataReader Functions "
    ''' <summary>
    ''' Returns an open reader. Every caller in this class loops over Read and then calls Close.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Same as the two-argument overload, but limits the result to intRows rows through the TOP
    ''' form of GetSelectString.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function
#End Region

#Region " GetDataSet Functions "
    ''' <summary>
    ''' Uses the same SELECT text as the readers, but returns a DataSet from the connection instead
    ''' of a reader.
    ''' </summary>
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function
#End Region

#Region " MapToObject "
    '-------------------------------------------------------------------------------
    ' MapToObject
    ' Inputs:               clsDBReader
    ' Returns:              clsGXContacts object
    ' Description:	        Maps the clsDBReader to an Object
    '-------------------------------------------------------------------------------
    '
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXContacts
        ' The reader must already be on a row, which each caller ensures by calling Read first.
        ' Each MapValue call fills one property from the column at the given ordinal.
        Dim obj As New clsGXContacts


        ' Ordinals 0 to 24 follow the column list in GetSelectString, so this mapping is correct
        ' only for readers built from that SELECT.
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.ContactID, 1)
        rdr.MapValue(obj.FirstName, 2)
        rdr.MapValue(obj.LastName, 3)
        rdr.MapValue(obj.CompanyName, 4)
        rdr.MapValue(obj.ChequeDisplayName, 5)
        rdr.MapValue(obj.Address1, 6)
        rdr.MapValue(obj.Address2, 7)
        rdr.MapValue(obj.City, 8)
        rdr.MapValue(obj.Province, 9)
        rdr.MapValue(obj.PostalCode, 10)
        rdr.MapValue(obj.PhoneNumber, 11)
        rdr.MapValue(obj.CellPhoneNumber, 12)
        rdr.MapValue(obj.FaxNumber, 13)
        rdr.MapValue(obj.EMail, 14)
        rdr.MapValue(obj.ContactName, 15)
        rdr.MapValue(obj.Notes, 16)
        rdr.MapValue(obj.CreditLimit, 17)
        rdr.MapValue(obj.LastReceivablesStatementDate, 18)
        rdr.MapValue(obj.IsActiveCustomer, 19)
        rdr.MapValue(obj.IsActiveSupplier, 20)
        rdr.MapValue(obj.IsActivePersonal, 21)
        rdr.MapValue(obj.DefaultIncomeAccountID, 22)
        rdr.MapValue(obj.DefaultExpenseAccountID, 23)
        rdr.MapValue(obj.Language, 24)

        Return obj
    End Function
#End Region

#Region " GetHashTable "
    '-------------------------------------------------------------------------------
    ' GetHashTable
    ' Inputs:               Where/OrderBy
    ' Returns:              Hashtable
    ' Description:	        Runs a standard "Get" query and returns a hashtable of
    '                       clsGXContacts objects based on some Where
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        ' Rows are keyed by each object's GetListKey. Hashtable.Add throws when two rows give the
        ' same key, which stops the load.
        Dim htbReturn As New Hashtable
        Dim obj As clsGXContacts
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            obj = MapToObject(rdr)
            htbReturn.Add(obj.GetListKey, obj)
        End While

        ' Close runs only after the loop has read every row.
        rdr.Close()

        Return htbReturn
    End Function
#End Region

#Region " GetArrayList "
    '-------------------------------------------------------------------------------
    ' GetArrayList
    ' Inputs:               Where/OrderBy
    ' Returns:              ArrayList
    ' Description:	        Runs a standard "Get" query and returns an ArrayList of
    '                       clsGXContacts objects based on some Where
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        ' Keeps rows in the order the reader returns them. No key is involved, so duplicate rows
        ' are all kept.
        Dim arr As New ArrayList
        Dim obj As clsGXContacts
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            obj = MapToObject(rdr)
            arr.Add(obj)
        End While

        rdr.Close()

        Return arr
    End Function
#End Region

#Region " GetList "
    '-------------------------------------------------------------------------------
    ' GetList
    ' Inputs:               Where/OrderBy
    ' Returns:              List(Of clsGXContacts)
    ' Description:	        Runs a standard "Get" query and returns a List(Of clsGXContacts) 
    '                       based on some Where
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXContacts)
        ' The main typed reader. GetListAll, DeleteWhere, the FK list helpers and the active-list
        ' helpers all go through it.
        Dim lst As New List(Of clsGXContacts)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            lst.Add(MapToObject(rdr))
        End While

        rdr.Close()

        Return lst
    End Function
#End Region
#Region " GetTopList "
    '-------------------------------------------------------------------------------
    ' GetTopList
    ' Inputs:               Where/OrderBy/Rows
    ' Returns:              List(Of clsGXContacts)
    ' Description:	        Runs a standard "Get" query and returns a List(Of clsGXContacts) 
    '                       of at most the given number of rows based on some Where
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXContacts)
        ' Returns at most intRows contacts. Use strOrderBy to control which rows make the cut.
        Dim lst As New List(Of clsGXContacts)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        While rdr.Read
            lst.Add(MapToObject(rdr))
        End While

        rdr.Close()

        Return lst
    End Function
#End Region

#Region " GetListAll "
    '-------------------------------------------------------------------------------
    ' GetListAll
    ' Inputs:               None
    ' Returns:              List(Of clsGXContacts)
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetListAll() As List(Of clsGXContacts)
        ' Empty where and order strings add neither clause, so every contact is returned in
        ' whatever order the database gives.
        Return GetList(String.Empty, String.Empty)
    End Function
#End Region

#Region " GetDictionary "
    '-------------------------------------------------------------------------------
    ' GetDictionary
    ' Inputs:               Where/OrderBy
    ' Returns:              Dictionary(Of String, clsGXContacts)
    ' Description:	        Runs a standard "Get" query and returns a Dictionary object of
    '                       clsGXContacts objects
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXContacts)
        ' Dictionary.Add throws on a duplicate GetListKey, just as the Hashtable version does.
        Dim dct As New Dictionary(Of String, clsGXContacts)
        Dim obj As clsGXContacts
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            obj = MapToObject(rdr)
            dct.Add(obj.GetListKey(), obj)
        End While

        rdr.Close()

        Return dct
    End Function
#End Region

#Region " GetDictionaryAll "
    '-------------------------------------------------------------------------------
    ' GetDictionaryAll
    ' Inputs:               None
    ' Returns:              Dictionary(Of String, clsGXContacts)
    ' Description:	        Runs a standard "Get" query and returns a Dictionary object of
    '                       clsGXContacts objects
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXContacts)
        ' Passes empty filter and order strings, so every contact is loaded into the dictionary.
        Return GetDictionary(String.Empty, String.Empty)
    End Function
#End Region

#Region " CountAll "
    '-------------------------------------------------------------------------------
    ' CountAll
    ' Description:          Returns all the records in the list
    '-------------------------------------------------------------------------------
    '
    Public Shared Function CountAll() As Integer
        ' Passes an empty filter to Count, which hands it straight to the connection.
        Return Count(String.Empty)
    End Function
#End Region

#Region " GetByKey "
    '---------------------------------------------------------------------------------------
    ' Procedure : GetByKey
    ' DateTime  : 11/08/2009 13:49
    ' Purpose   : Selects a single record from the list
    '---------------------------------------------------------------------------------------
    '
    Public Overloads Shared Function GetByKey(ByVal strContactID As String) As clsGXContacts
        ' A Nothing or empty ContactID returns Nothing without querying, because VB string "="
        ' treats Nothing as "". Otherwise the result is Nothing when no row matches.
        Dim obj As clsGXContacts
        Dim rdr As clsDbReader
        obj = Nothing
        Dim strMethodName As String = String.Empty

        If strContactID = String.Empty Then
            Return Nothing
        End If

        rdr = GetDataReader("[ContactID] = " & DbString(strContactID), "")
        ' Each row read overwrites obj, so if several rows share the ContactID, the last one read
        ' is returned.
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()

        Return obj
    End Function
#End Region

    ''' <summary>
    ''' Unlike GetByKey, there is no empty-ID check, so an empty RowID still runs the query. As
    ''' there, the last matching row wins and no match gives Nothing.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXContacts
        Dim obj As clsGXContacts
        Dim rdr As clsDbReader
        obj = Nothing
        Dim strMethodName As String = String.Empty

        rdr = GetDataReader("[RowID] = " & DbString(strRowID), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()

        Return obj
    End Function
#Region " DeleteByKey "
    '---------------------------------------------------------------------------------------
    ' Procedure : DeleteByKey
    ' DateTime  : 11/08/2009 13:49
    ' Purpose   : Deletes a specific record by PK from the list
    '---------------------------------------------------------------------------------------
    '
    Private Shared Function DeleteByKey(ByVal strContactID As String) As Integer
        ' Private, and writes no log entry. Delete calls it and adds the sync log entry
        ' afterwards.
        Dim intReturn As Integer
        Dim strMethodName As String = String.Empty

        ' Delete the database record
        Dim strSql As String

        strSql = "DELETE FROM [Contacts] WHERE "

        strSql &= "[ContactID] = " & DbString(strContactID)

        ' Returns the affected-row count from Execute.
        intReturn = glbConnections.Connection.Execute(strSql)

        Return intReturn
    End Function
#End Region

#Region " Delete "
    ''' <summary>
    ''' The row is deleted by ContactID but logged by RowID, so both must be set on obj. The log
    ''' entry is written even when no row was deleted.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXContacts) As Integer
        Dim intRows As Integer

        intRows = DeleteByKey(obj.ContactID)

        Call mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.Contacts, obj.RowID)

        Return intRows
    End Function
#End Region

#Region " DeleteWhere "
    '-------------------------------------------------------------------------------
    ' DeleteWhere
    ' Inputs:               Where
    ' Returns:              Integer
    ' Description:	        Deletes records based on Where
    '-------------------------------------------------------------------------------
    '
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        ' Loads the matching contacts first and then deletes them one by one through Delete, so
        ' each deletion gets its own log entry. intReturn starts at 0 and sums the per-row counts.
        ' For example, three matches each deleting one row return 3.
        Dim obj As clsGXContacts
        Dim intReturn As Integer

        For Each obj In GetList(strWhere, String.Empty)
            intReturn += Delete(obj)
        Next

        Return intReturn
    End Function
#End Region

#Region " DeleteAll "
    '-------------------------------------------------------------------------------
    ' DeleteAll
    ' Returns:              Integer
    ' Description:	        Deletes all records
    '-------------------------------------------------------------------------------
    '
    Public Shared Function DeleteAll() As Integer
        ' An empty filter makes GetList load every contact, and each one is then deleted and
        ' logged separately.
        Return DeleteWhere(String.Empty)
    End Function
#End Region

#Region " FK Functions "
    '---------------------------------------------------------------------------------------
    ' Procedure : CountByDefaultIncomeAccountID
    ' DateTime  : 10/20/2010 10:03 AM
    ' Purpose   : Returns the count for charts of account IDs
    '---------------------------------------------------------------------------------------
    '
    Public Overloads Shared Function CountByDefaultIncomeAccountID(ByVal strDefaultIncomeAccountID As String) As Integer
        ' Counts contacts whose default income account matches, formatting the ID with DbStringFK
        ' as Insert and Update do for this column.
        Return glbConnections.Connection.Count("[Contacts]", "[DefaultIncomeAccountID] = " & DbStringFK(strDefaultIncomeAccountID))
    End Function

    '-------------------------------------------------------------------------------
    ' GetListByDefaultIncomeAccountID
    ' Inputs:               DefaultIncomeAccountID
    ' Returns:              List(Of clsGXContacts)
    ' Description:	        Runs a standard "Get" query and returns a List(Of clsGXContacts) 
    '                       based on a DefaultIncomeAccountID
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetListByDefaultIncomeAccountID(ByVal strDefaultIncomeAccountID As String) As List(Of clsGXContacts)
        ' Returns contacts whose default income account matches, through GetList with no ordering.
        Return GetList("[DefaultIncomeAccountID] = " & DbStringFK(strDefaultIncomeAccountID), String.Empty)
    End Function

    '-------------------------------------------------------------------------------
    ' GetDictionaryByDefaultIncomeAccountID
    ' Inputs:               DefaultIncomeAccountID
    ' Returns:              Dictionary(Of String, clsGXContacts)
    ' Description:	        Runs a standard "GetDictionary" query and returns a Dictionary object of
    '                       clsGXContacts objects based on a DefaultIncomeAccountID
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetDictionaryByDefaultIncomeAccountID(ByVal strDefaultIncomeAccountID As String) As Dictionary(Of String, clsGXContacts)
        ' Same filter as the list version, keyed by GetListKey, so duplicate keys throw.
        Return GetDictionary("[DefaultIncomeAccountID] = " & DbStringFK(strDefaultIncomeAccountID), String.Empty)
    End Function

    '---------------------------------------------------------------------------------------
    ' Procedure : DeleteByDefaultIncomeAccountID
    ' DateTime  : 10/20/2010 10:03 AM
    ' Purpose   : Deletes customers by chart of account id
    '---------------------------------------------------------------------------------------
    '
    Public Overloads Shared Function DeleteByDefaultIncomeAccountID(ByVal strDefaultIncomeAccountID As String) As Integer
        ' Goes through DeleteWhere, so each matching contact is deleted and logged on its own.
        Return DeleteWhere("[DefaultIncomeAccountID] = " & DbStringFK(strDefaultIncomeAccountID))
    End Function

    '---------------------------------------------------------------------------------------
    ' Procedure : CountByDefaultExpenseAccountID
    ' DateTime  : 10/20/2010 10:03 AM
    ' Purpose   : Returns the count for the default expense account ID
    '---------------------------------------------------------------------------------------
    '
    Public Overloads Shared Function CountByDefaultExpenseAccountID(ByVal strDefaultExpenseAccountID As String) As Integer
        ' Counts contacts whose default expense account matches, using DbStringFK for the ID.
        Return glbConnections.Connection.Count("[Contacts]", "[DefaultExpenseAccountID] = " & DbStringFK(strDefaultExpenseAccountID))
    End Function

    '-------------------------------------------------------------------------------
    ' GetListByDefaultExpenseAccountID
    ' Inputs:               DefaultExpenseAccountID
    ' Returns:              List(Of clsGXContacts)
    ' Description:	        Runs a standard "Get" query and returns a List(Of clsGXContacts) 
    '                       based on a chart of account id
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetListByDefaultExpenseAccountID(ByVal strDefaultExpenseAccountID As String) As List(Of clsGXContacts)
        ' Returns contacts whose default expense account matches, through GetList with no
        ' ordering.
        Return GetList("[DefaultExpenseAccountID] = " & DbStringFK(strDefaultExpenseAccountID), String.Empty)
    End Function

    '-------------------------------------------------------------------------------
    ' GetDictionaryByDefaultExpenseAccountID
    ' Inputs:               DefaultExpenseAccountID
    ' Returns:              Dictionary(Of String, clsGXContacts)
    ' Description:	        Runs a standard "GetDictionary" query and returns a Dictionary object of
    '                       clsGXContacts objects based on a chart of account id
    '-------------------------------------------------------------------------------
    '
    Public Shared Function GetDictionaryByDefaultExpenseAccountID(ByVal strDefaultExpenseAccountID As String) As Dictionary(Of String, clsGXContacts)
        ' Same filter as the list version, keyed by GetListKey, so duplicate keys throw.
        Return GetDictionary("[DefaultExpenseAccountID] = " & DbStringFK(strDefaultExpenseAccountID), String.Empty)
    End Function

    '---------------------------------------------------------------------------------------
    ' Procedure : DeleteByDefaultExpenseAccountID
    ' DateTime  : 10/20/2010 10:03 AM
    ' Purpose   : Deletes customers by chart of account id
    '---------------------------------------------------------------------------------------
    '
    Public Overloads Shared Function DeleteByDefaultExpenseAccountID(ByVal strDefaultExpenseAccountID As String) As Integer
        ' Goes through DeleteWhere, so each matching contact is deleted and logged on its own.
        Return DeleteWhere("[DefaultExpenseAccountID] = " & DbStringFK(strDefaultExpenseAccountID))
    End Function

#End Region

#Region " Unique Alternate Key (UAK) Functions "

    '---------------------------------------------------------------------------------------
    ' Procedure : GetByCompanyNameFirstNameLastName
    ' DateTime  : 11/9/2012 11:05 AM
    ' Purpose   : Returns a contact by company name, first name, and last name
    '---------------------------------------------------------------------------------------
    '
    Public Shared Function GetByCompanyNameFirstNameLastName(ByVal strCompanyName As String,
                                           ByVal strFirstName As String,
                                           ByVal strLastName As String) As clsGXContacts
        ' All three names must match, each formatted with DbString. If several rows match, the
        ' last one read is returned; if none match, the result is Nothing.
        Dim rdr As clsDbReader
        Dim obj As clsGXContacts
        obj = Nothing
        Dim strMethodName As String = String.Empty

        rdr = GetDataReader("[CompanyName] = " & DbString(strCompanyName) & " AND " &
                                        "[FirstName] = " & DbString(strFirstName) & " AND " &
                                        "[LastName] = " & DbString(strLastName), String.Empty)
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()

        Return obj
    End Function

#End Region

#Region " Merge "

    ''' <summary>
    ''' Each loop fetches the rows that still point at the old ContactID, sets the new ID, checks
    ''' IsValidForInsertUpdateGen and saves through that table's Update. The first invalid object
    ''' returns False at once, and updates already saved by earlier loops stay in place because
    ''' nothing here undoes them. The Contacts rows themselves are neither changed nor deleted.
    ''' </summary>
    Public Shared Function Merge(ByVal strContactIDOld As String, ByVal strContactIDNew As String) As Boolean
        Dim blnReturn As Boolean

        Dim objTD As clsGXTransactionDetails
        ' Transaction detail rows are repointed first.
        For Each objTD In prvGXTransactionDetails.GetListByContactID(strContactIDOld)
            objTD.ContactID = strContactIDNew
            If Not objTD.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXTransactionDetails.Update(objTD)
            End If
        Next

        Dim objPayrollSettings As clsGXPayrollSettings
        ' Payroll settings hold three contact fields, each handled by its own loop. Each list is
        ' fetched only when its loop starts, after the earlier loops' updates are saved. A row
        ' that references the old contact in two fields is therefore read and updated twice, with
        ' the second read already showing the first change.
        For Each objPayrollSettings In prvGXPayrollSettings.GetListByWCBRemittanceContactID(strContactIDOld)
            objPayrollSettings.WCBRemittanceContactID = strContactIDNew
            If Not objPayrollSettings.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXPayrollSettings.Update(objPayrollSettings)
            End If
        Next

        Dim objPayrollSettings2 As clsGXPayrollSettings
        For Each objPayrollSettings2 In prvGXPayrollSettings.GetListByQuebecRemittanceContactID(strContactIDOld)
            objPayrollSettings2.QuebecRemittanceContactID = strContactIDNew
            If Not objPayrollSettings2.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXPayrollSettings.Update(objPayrollSettings2)
            End If
        Next

        Dim objPayrollSettings3 As clsGXPayrollSettings
        For Each objPayrollSettings3 In prvGXPayrollSettings.GetListByCRARemittanceContactID(strContactIDOld)
            objPayrollSettings3.CRARemittanceContactID = strContactIDNew
            If Not objPayrollSettings3.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXPayrollSettings.Update(objPayrollSettings3)
            End If
        Next

        Dim objTransaction As clsGXTransactions
        ' Transactions are matched and repointed on their PSAContactID field.
        For Each objTransaction In prvGXTransactions.GetListByPSAContactID(strContactIDOld)
            objTransaction.PSAContactID = strContactIDNew
            If Not objTransaction.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXTransactions.Update(objTransaction)
            End If
        Next


        Dim objPreferences As clsGXPreferences
        ' Preferences have five contact fields, handled one at a time in the same
        ' fetch-then-update way as the payroll settings.
        For Each objPreferences In prvGXPreferences.GetListByPOSCashContactID(strContactIDOld)
            objPreferences.POSCashContactID = strContactIDNew
            If Not objPreferences.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXPreferences.Update(objPreferences)
            End If
        Next


        Dim objPreferences2 As clsGXPreferences
        For Each objPreferences2 In prvGXPreferences.GetListByPSTPayableContactID(strContactIDOld)
            objPreferences2.PSTPayableContactID = strContactIDNew
            If Not objPreferences2.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXPreferences.Update(objPreferences2)
            End If
        Next

        Dim objPreferences3 As clsGXPreferences
        For Each objPreferences3 In prvGXPreferences.GetListByPSTReceivableContactID(strContactIDOld)
            objPreferences3.PSTReceivableContactID = strContactIDNew
            If Not objPreferences3.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXPreferences.Update(objPreferences3)
            End If
        Next

        Dim objPreferences4 As clsGXPreferences
        For Each objPreferences4 In prvGXPreferences.GetListByGSTPayableContactID(strContactIDOld)
            objPreferences4.GSTPayableContactID = strContactIDNew
            If Not objPreferences4.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXPreferences.Update(objPreferences4)
            End If
        Next

        Dim objPreferences5 As clsGXPreferences
        For Each objPreferences5 In prvGXPreferences.GetListByGSTReceivableContactID(strContactIDOld)
            objPreferences5.GSTReceivableContactID = strContactIDNew
            If Not objPreferences5.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXPreferences.Update(objPreferences5)
            End If
        Next

        Dim objFMPROImportSaleSettings As clsGXFMPROImportSaleSettings
        ' Import sale settings that reference the old contact are repointed next.
        For Each objFMPROImportSaleSettings In prvGXFMPROImportSaleSettings.GetListByContactID(strContactIDOld)
            objFMPROImportSaleSettings.ContactID = strContactIDNew
            If Not objFMPROImportSaleSettings.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXFMPROImportSaleSettings.Update(objFMPROImportSaleSettings)
            End If
        Next

        Dim objMT As clsGXMemorizedTransactions
        ' Memorized transactions are handled in two passes: PSAContactID here, then ContactID in
        ' the next loop.
        For Each objMT In prvGXMemorizedTransactions.GetListByPSAContactID(strContactIDOld)
            objMT.PSAContactID = strContactIDNew
            If Not objMT.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXMemorizedTransactions.Update(objMT)
            End If
        Next

        Dim objMT2 As clsGXMemorizedTransactions
        ' This pass updates the ContactID field of memorized transactions.
        For Each objMT2 In prvGXMemorizedTransactions.GetListByContactID(strContactIDOld)
            objMT2.ContactID = strContactIDNew
            If Not objMT2.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXMemorizedTransactions.Update(objMT2)
            End If
        Next

        Dim objMTD As clsGXMemorizedTransactionDetails
        ' Memorized transaction details are repointed last.
        For Each objMTD In prvGXMemorizedTransactionDetails.GetListByContactID(strContactIDOld)
            objMTD.ContactID = strContactIDNew
            If Not objMTD.IsValidForInsertUpdateGen Then
                Return False
            Else
                prvGXMemorizedTransactionDetails.Update(objMTD)
            End If
        Next


        ' Reached only when no loop found an invalid object, which includes the case where nothing
        ' referenced the old ID.
        blnReturn = True

        Return blnReturn
    End Function

#End Region

#Region " Contact Specific "

    Public Shared Function GetListActiveAll() As List(Of clsGXContacts)
        ' A contact is included when any of the three flags equals DbString(True). These column
        ' names are not bracketed, unlike the rest of the class.
        Return GetList("IsActiveCustomer = " & DbString(True) & " OR " &
                          "IsActiveSupplier = " & DbString(True) & " OR " &
                          "IsActivePersonal = " & DbString(True), "")
    End Function

    Public Shared Function GetListActiveCustomerAll() As List(Of clsGXContacts)
        ' Returns contacts whose customer flag equals DbString(True), in no requested order.
        Return GetList("IsActiveCustomer = " & DbString(True), "")
    End Function

    Public Shared Function GetListActiveSupplierAll() As List(Of clsGXContacts)
        ' Returns contacts whose supplier flag equals DbString(True), in no requested order.
        Return GetList("IsActiveSupplier = " & DbString(True), "")
    End Function

    Public Shared Function GetListActivePersonalAll() As List(Of clsGXContacts)
        ' Returns contacts whose personal flag equals DbString(True), in no requested order.
        Return GetList("IsActivePersonal = " & DbString(True), "")
    End Function

    Public Shared Function IsDuplicate(obj As clsGXContacts) As Boolean

        ' True when any stored row has the same company, first and last name. The search does not
        ' exclude obj's own ContactID, so a contact already saved matches itself.
        If GetByCompanyNameFirstNameLastName(obj.CompanyName, obj.FirstName, obj.LastName) Is Nothing Then
            Return False
        End If

        Return True

    End Function

    Public Shared Function GetListActiveWithBalanceCustomerAll() As List(Of clsGXContacts)
        ' Same customer filter as GetListActiveCustomerAll, but each contact also gets its balance
        ' through GetListWithBalance.
        Return GetListWithBalance("IsActiveCustomer = " & DbString(True), "")
    End Function

    Public Shared Function GetListActiveWithBalanceSupplierAll() As List(Of clsGXContacts)
        ' Same supplier filter as GetListActiveSupplierAll, with balances attached.
        Return GetListWithBalance("IsActiveSupplier = " & DbString(True), "")
    End Function

    Public Shared Function GetListActiveWithBalancePersonalAll() As List(Of clsGXContacts)
        ' Same personal filter as GetListActivePersonalAll, with balances attached.
        Return GetListWithBalance("IsActivePersonal = " & DbString(True), "")
    End Function

    Public Shared Function GetListWithBalance(strWhere As String, strOrderBy As String) As List(Of clsGXContacts)
        Dim CBs As Dictionary(Of String, clsGXContactBalance)
        ' All contact balances are loaded once, before the reader opens, and then looked up per
        ' row by ContactID.
        CBs = mgrGXBalances.GetContactBalances()

        Dim lst As New List(Of clsGXContacts)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            Dim objC As clsGXContacts
            objC = MapToObject(rdr)
            ' The Dictionary indexer throws KeyNotFoundException when GetContactBalances has no
            ' entry for a contact's ContactID, so every selected contact needs an entry.
            objC.Balance = CBs(objC.ContactID)
            lst.Add(objC)
        End While
        rdr.Close()
        Return lst
    End Function

#End Region

End Class
