' Reads and writes rows of the Contacts table by building SQL text and passing it to the shared
' glbConnections.Connection. Values are placed into the text through utlData.DbString. Every query
' goes through GetSelectString, whose fixed column order MapToObject relies on to turn each reader
' row into a clsGXContacts. The list, dictionary and lookup methods all follow one pattern: open a
' reader, map each row, then close the reader. Merge moves references from one ContactID to
' another across several related tables through their own data classes.
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlServerCe
Namespace AEDB
''' <summary>
''' Holds no state; every member is Shared and works through the one shared connection.
''' </summary>
Friend Class prvGXContacts

    ''' <summary>
    ''' Returns whatever the connection's Execute returns, which QuickInsert treats as success when
    ''' it is above zero.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXContacts) As Integer

        Dim intRet As Integer

        Dim strSQL As String

        ' Fills in a missing RowID before the SQL is built, so the caller's object holds the
        ' stored key once the call returns.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

        ' An empty ContactID also gets a new GUID here. Update, Delete and GetByKey all find the
        ' row by this value, so it must be set before the insert.
        If obj.ContactID = String.Empty Then obj.ContactID = glbConnections.Connection.GetGuid()


            ' The column names below must stay in the same order as the values appended after
            ' VALUES. Adding a field means adding it to both lists at the same position.
            strSQL = "INSERT INTO [Contacts] ("

            strSQL &= "[RowID],"
            strSQL &= "[ContactID],"
            strSQL &= "[FirstName],"
            strSQL &= "[LastName],"
            strSQL &= "[CompanyName],"
            strSQL &= "[GeneralDisplayName],"
            strSQL &= "[ChequeDisplayName],"
            strSQL &= "[Address1],"
            strSQL &= "[Address2],"
            strSQL &= "[City],"
            strSQL &= "[Province],"
            strSQL &= "[PostalCode],"
            strSQL &= "[PhoneNumber],"
            strSQL &= "[CellPhoneNumber],"
            strSQL &= "[FaxNumber],"
            strSQL &= "[EMail],"
            strSQL &= "[ContactName],"
            strSQL &= "[Notes],"
            strSQL &= "[CreditLimit],"
            strSQL &= "[LastReceivablesStatementDate],"
            strSQL &= "[IsActiveCustomer],"
            strSQL &= "[IsActiveSupplier],"
            strSQL &= "[IsActivePersonal]) VALUES ("
            ' Each value goes through utlData.DbString, the same formatter used for every literal
            ' in this class, before being joined into the text.
            strSQL &= utlData.DbString(obj.RowID) & ","
            strSQL &= utlData.DbString(obj.ContactID) & ","
            strSQL &= utlData.DbString(obj.FirstName) & ","
            strSQL &= utlData.DbString(obj.LastName) & ","
            strSQL &= utlData.DbString(obj.CompanyName) & ","
            strSQL &= utlData.DbString(obj.GeneralDisplayName) & ","
            strSQL &= utlData.DbString(obj.ChequeDisplayName) & ","
            strSQL &= utlData.DbString(obj.Address1) & ","
            strSQL &= utlData.DbString(obj.Address2) & ","
            strSQL &= utlData.DbString(obj.City) & ","
            strSQL &= utlData.DbString(obj.Province) & ","
            strSQL &= utlData.DbString(obj.PostalCode) & ","
            strSQL &= utlData.DbString(obj.PhoneNumber) & ","
            strSQL &= utlData.DbString(obj.CellPhoneNumber) & ","
            strSQL &= utlData.DbString(obj.FaxNumber) & ","
            strSQL &= utlData.DbString(obj.EMail) & ","
            strSQL &= utlData.DbString(obj.ContactName) & ","
            strSQL &= utlData.DbString(obj.Notes) & ","
            strSQL &= utlData.DbString(obj.CreditLimit) & ","
            strSQL &= utlData.DbString(obj.LastReceivablesStatementDate) & ","
            strSQL &= utlData.DbString(obj.IsActiveCustomer) & ","
            strSQL &= utlData.DbString(obj.IsActiveSupplier) & ","
            strSQL &= utlData.DbString(obj.IsActivePersonal) & ");"

            ' The statement is sent as one literal SQL string, with no parameters.
            intRet = glbConnections.Connection.Execute(strSQL)


            Return intRet

    End Function

    ''' <summary>
    ''' Writes every non-key column from obj to the row whose ContactID matches. RowID and ContactID
    ''' are never changed by this method.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXContacts) As Integer


        Dim intRet As Integer

        Dim strSQL As String

            strSQL = "UPDATE [Contacts] SET "

            ' The SET list leaves out the key columns. A changed ContactID on obj would target a
            ' different row instead of renaming this one.
            strSQL &= "[FirstName] = " & utlData.DbString(obj.FirstName) & ","
            strSQL &= "[LastName] = " & utlData.DbString(obj.LastName) & ","
            strSQL &= "[GeneralDisplayName] = " & utlData.DbString(obj.GeneralDisplayName) & ","
            strSQL &= "[CompanyName] = " & utlData.DbString(obj.CompanyName) & ","
            strSQL &= "[ChequeDisplayName] = " & utlData.DbString(obj.ChequeDisplayName) & ","
            strSQL &= "[Address1] = " & utlData.DbString(obj.Address1) & ","
            strSQL &= "[Address2] = " & utlData.DbString(obj.Address2) & ","
            strSQL &= "[City] = " & utlData.DbString(obj.City) & ","
            strSQL &= "[Province] = " & utlData.DbString(obj.Province) & ","
            strSQL &= "[PostalCode] = " & utlData.DbString(obj.PostalCode) & ","
            strSQL &= "[PhoneNumber] = " & utlData.DbString(obj.PhoneNumber) & ","
            strSQL &= "[CellPhoneNumber] = " & utlData.DbString(obj.CellPhoneNumber) & ","
            strSQL &= "[FaxNumber] = " & utlData.DbString(obj.FaxNumber) & ","
            strSQL &= "[EMail] = " & utlData.DbString(obj.EMail) & ","
            strSQL &= "[ContactName] = " & utlData.DbString(obj.ContactName) & ","
            strSQL &= "[Notes] = " & utlData.DbString(obj.Notes) & ","
            strSQL &= "[CreditLimit] = " & utlData.DbString(obj.CreditLimit) & ","
            strSQL &= "[LastReceivablesStatementDate] = " & utlData.DbString(obj.LastReceivablesStatementDate) & ","
            strSQL &= "[IsActiveCustomer] = " & utlData.DbString(obj.IsActiveCustomer) & ","
            strSQL &= "[IsActiveSupplier] = " & utlData.DbString(obj.IsActiveSupplier) & ","
            ' The last assignment has no trailing comma, because GetPkWhereClause appends its text
            ' directly after it.
            strSQL &= "[IsActivePersonal] = " & utlData.DbString(obj.IsActivePersonal)

            ' GetPkWhereClause supplies its own leading " WHERE ", so no separator is added here.
            strSQL &= GetPkWhereClause(obj)

            intRet = glbConnections.Connection.Execute(strSQL)

            Return intRet

    End Function

    ''' <summary>
    ''' Builds the full select, then swaps its opening "SELECT " for a TOP clause. For 5 rows, the
    ''' text becomes "SELECT TOP(" plus the formatted 5 plus ") [RowID], ...".
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strSQL As String

            strSQL = GetSelectString(strWhere, strOrderBy)

            ' Substring(7) drops exactly the seven characters of "SELECT " written by the overload
            ' below. Changing that prefix would break this split.
            strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)

            Return strSQL

    End Function


    ''' <summary>
    ''' Produces the one select statement used by every reader, dataset and list method in this
    ''' class.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSQL As String

            strSQL = "SELECT "

            ' This column order sets the ordinals 0 to 22 that MapToObject reads. Reordering,
            ' adding or removing a column here must be matched there.
            strSQL &= "[RowID], [ContactID], [FirstName], [LastName], [CompanyName], [GeneralDisplayName], [ChequeDisplayName], [Address1], [Address2], [City], [Province], [PostalCode], [PhoneNumber], [CellPhoneNumber], [FaxNumber], [EMail], [ContactName], [Notes], [CreditLimit], [LastReceivablesStatementDate], [IsActiveCustomer], [IsActiveSupplier], [IsActivePersonal] "

            strSQL &= "FROM [Contacts]"

            ' An empty or Nothing filter or order (Len returns 0 for both) leaves that clause out.
            ' The callers below pass "" to mean all rows or no set order.
            If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
            If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy

            Return strSQL

    End Function

    ''' <summary>
    ''' Checks existence by counting rows with this ContactID rather than loading one.
    ''' </summary>
    Public Shared Function Exists(ByVal strContactID As String) As Boolean

        Dim strWhere As String = String.Empty

            strWhere = "[ContactID] = " & utlData.DbString(strContactID)

            Return (Count(strWhere) > 0)

    End Function

    ''' <summary>
    ''' The table name and raw filter go to the connection's Count helper. An empty filter counts
    ''' the whole table, as CountAll relies on.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer

        Return glbConnections.Connection.Count("[Contacts]", strWhere)

    End Function

    ''' <summary>
    ''' The leading space before WHERE matters, because the caller appends this directly after the
    ''' last SET assignment.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXContacts) As String

        Dim strWhere As String

            strWhere = " WHERE "
            strWhere &= "[ContactID] = " & utlData.DbString(obj.ContactID)


            Return strWhere

    End Function

    ''' <summary>
    ''' The caller owns the returned reader and must close it, as each list method in this class
    ''' does after its loop.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

            Return glbConnections.Connection.GetDataReader(prvGXContacts.GetSelectString(strWhere, strOrderBy))


    End Function

    ''' <summary>
    ''' Same as above, but limited to intRows rows through the TOP form of the select.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

            Return glbConnections.Connection.GetDataReader(prvGXContacts.GetSelectString(strWhere, strOrderBy, intRows))


    End Function


    ''' <summary>
    ''' Runs the same select and returns the result as a DataSet instead of a reader.
    ''' </summary>
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

            Return glbConnections.Connection.GetDataset(prvGXContacts.GetSelectString(strWhere, strOrderBy))

    End Function


    ''' <summary>
    ''' Expects the reader to be on a row produced by GetSelectString; each index below is that
    ''' column's position in its select list.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXContacts
        Dim obj As New clsGXContacts

            rdr.MapValue(obj.RowID, 0)
            rdr.MapValue(obj.ContactID, 1)
            rdr.MapValue(obj.FirstName, 2)
            rdr.MapValue(obj.LastName, 3)
            rdr.MapValue(obj.CompanyName, 4)
            rdr.MapValue(obj.GeneralDisplayName, 5)
            rdr.MapValue(obj.ChequeDisplayName, 6)
            rdr.MapValue(obj.Address1, 7)
            rdr.MapValue(obj.Address2, 8)
            rdr.MapValue(obj.City, 9)
            rdr.MapValue(obj.Province, 10)
            rdr.MapValue(obj.PostalCode, 11)
            rdr.MapValue(obj.PhoneNumber, 12)
            rdr.MapValue(obj.CellPhoneNumber, 13)
            rdr.MapValue(obj.FaxNumber, 14)
            rdr.MapValue(obj.EMail, 15)
            rdr.MapValue(obj.ContactName, 16)
            rdr.MapValue(obj.Notes, 17)
            rdr.MapValue(obj.CreditLimit, 18)
            rdr.MapValue(obj.LastReceivablesStatementDate, 19)
            rdr.MapValue(obj.IsActiveCustomer, 20)
            rdr.MapValue(obj.IsActiveSupplier, 21)
            rdr.MapValue(obj.IsActivePersonal, 22)

            Return obj

    End Function

    ''' <summary>
    ''' Returns the saved object, or Nothing when validation fails or the insert affects no rows. No
    ''' SQL is sent for an invalid object.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXContacts) As clsGXContacts

        Dim intRet As Integer

            ' Validation runs before Insert, so an invalid object never gets the RowID and
            ' ContactID that Insert would assign.
            If Not obj.IsValidForInsertUpdateGen Then Return Nothing

            intRet = Insert(obj)

            If intRet > 0 Then Return obj

            Return Nothing

    End Function


    ''' <summary>
    ''' Keys each contact by its GetListKey value.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim ht As HashTable
        Dim rdr As clsDbReader
        Dim obj As clsGXContacts


            ht = New Hashtable
            rdr = GetDataReader(strWhere, strOrderBy)
            Do Until Not rdr.Read
                obj = MapToObject(rdr)
                ' Hashtable.Add throws on a repeated key, so two rows with the same list key end
                ' the load with an exception and leave the reader open.
                ht.Add(obj.GetListKey(), obj)
            Loop
            ' The reader is closed only after every row has been read.
            rdr.Close()

            Return ht

    End Function

    ''' <summary>
    ''' Same loop as GetHashTable, but keeps rows in reader order without keys.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim al As ArrayList
        Dim rdr As clsDbReader
        Dim obj As clsGXContacts


            al = New ArrayList
            rdr = GetDataReader(strWhere, strOrderBy)
            Do Until Not rdr.Read
                obj = MapToObject(rdr)
                al.Add(obj)
            Loop
            rdr.Close()

            Return al


    End Function

    ''' <summary>
    ''' Returns an empty list, not Nothing, when no row matches. DeleteWhere depends on this method
    ''' for its row set.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXContacts)

        Dim list As List(Of clsGXContacts)
        Dim rdr As clsDbReader


            list = New List(Of clsGXContacts)
            rdr = GetDataReader(strWhere, strOrderBy)
            Do Until Not rdr.Read
                list.Add(MapToObject(rdr))
            Loop
            rdr.Close()

            Return list


    End Function


    ''' <summary>
    ''' Same as GetList, but capped at intRows rows; which rows are kept depends on strOrderBy.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXContacts)

        Dim list As List(Of clsGXContacts)
        Dim rdr As clsDbReader


            list = New List(Of clsGXContacts)
            rdr = GetDataReader(strWhere, strOrderBy, intRows)
            Do Until Not rdr.Read
                list.Add(MapToObject(rdr))
            Loop
            rdr.Close()

            Return list


    End Function


    ''' <summary>
    ''' Returns every contact, sorted by GeneralDisplayName.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXContacts)

            Return GetList("", "[GeneralDisplayName]")

    End Function

    ''' <summary>
    ''' Like GetHashTable, but typed. Dictionary.Add also throws when two rows give the same
    ''' GetListKey.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXContacts)

        Dim dic As Dictionary(Of String, clsGXContacts)
        Dim rdr As clsDbReader
        Dim obj As clsGXContacts

            dic = New Dictionary(Of String, clsGXContacts)
            rdr = GetDataReader(strWhere, strOrderBy)
            Do Until Not rdr.Read
                obj = MapToObject(rdr)
                dic.Add(obj.GetListKey(), obj)
            Loop
            rdr.Close()

            Return dic

    End Function

    ''' <summary>
    ''' Same sort as GetListAll, keyed for lookup.
    ''' </summary>
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXContacts)

            Return GetDictionary("", "[GeneralDisplayName]")

    End Function


    ''' <summary>
    ''' An empty filter makes Count cover the whole table.
    ''' </summary>
    Public Shared Function CountAll() As Integer

            Return Count("")

    End Function

    ''' <summary>
    ''' Returns Nothing when no row matches or when the key is empty.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strContactID As String) As clsGXContacts

        Dim obj As clsGXContacts = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty


            ' An empty key returns before any query is run; the other GetBy methods have no such
            ' check.
            If strContactID = String.Empty Then Return Nothing

            strWhere = "[ContactID] = " & utlData.DbString(strContactID)

            rdr = GetDataReader(strWhere, "")
            ' If several rows matched, each would overwrite obj and the last one read would be
            ' returned.
            Do While rdr.Read
                obj = MapToObject(rdr)
            Loop
            rdr.Close()

            Return obj

    End Function

    ''' <summary>
    ''' With no ORDER BY, the row returned when several share a display name is whichever the reader
    ''' yields last. Nothing is returned when none match.
    ''' </summary>
    Public Shared Function GetByGeneralDisplayName(ByVal strGeneralDisplayName As String) As clsGXContacts

        Dim obj As clsGXContacts = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty


            strWhere = "[GeneralDisplayName] = " & utlData.DbString(strGeneralDisplayName)

            rdr = GetDataReader(strWhere, "")
            Do Until Not rdr.Read
                obj = MapToObject(rdr)
            Loop
            rdr.Close()

            Return obj

    End Function

    ''' <summary>
    ''' Finds a contact by its RowID instead of ContactID, with the same last-row-wins loop.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXContacts

        Dim obj As clsGXContacts = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty


            strWhere = "[RowID] = " & utlData.DbString(strRowID)

            rdr = GetDataReader(strWhere, "")
            Do Until Not rdr.Read
                obj = MapToObject(rdr)
            Loop
            rdr.Close()

            Return obj

    End Function


    ''' <summary>
    ''' Returns the Execute result for a single DELETE on ContactID. Private, so outside callers go
    ''' through Delete or DeleteWhere.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strContactID As String) As Integer

        Dim intRet As Integer
        Dim strDML As String


            strDML = "DELETE FROM [Contacts] WHERE "
            strDML &= "[ContactID] = " & utlData.DbString(strContactID)

            intRet = glbConnections.Connection.Execute(strDML)

            Return intRet


    End Function


    ''' <summary>
    ''' Only obj.ContactID is used; the other fields on obj are ignored.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXContacts) As Integer

        Return DeleteByKey(obj.ContactID)

    End Function

    ''' <summary>
    ''' Loads the matching contacts first, then deletes each one by its ContactID and sums the
    ''' counts. For example, three matches that each delete one row give 3.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim obj As clsGXContacts
        Dim intCount As Integer

            ' The full list is read and its reader closed before the first DELETE runs.
            For Each obj In GetList(strWhere, "")
                intCount +=  Delete(obj)
            Next obj

            Return intCount

    End Function

    ''' <summary>
    ''' Passing "" selects every contact, so each row is deleted one at a time.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer

            Return DeleteWhere("")

    End Function

    ''' <summary>
    ''' All three values must match exactly; the result is the last matching row read, or Nothing.
    ''' </summary>
    Public Shared Function GetByCompanyNameFirstNameLastName(ByVal strCompanyName As String, ByVal strFirstName As String, ByVal strLastName As String) As clsGXContacts

        Dim obj As clsGXContacts = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty


            strWhere = "[CompanyName] = " & utlData.DbString(strCompanyName) & " AND "
            strWhere &= "[FirstName] = " & utlData.DbString(strFirstName) & " AND "
            strWhere &= "[LastName] = " & utlData.DbString(strLastName)

            rdr = GetDataReader(strWhere, "")
            Do Until Not rdr.Read
                obj = MapToObject(rdr)
            Loop
            rdr.Close()

            Return obj

    End Function

    ''' <summary>
    ''' Repoints every listed reference from strContactIDOld to strContactIDNew, table by table. It
    ''' returns False at the first record that fails validation. Updates already made for earlier
    ''' records are not undone here, and the old contact row itself is left in place.
    ''' </summary>
    Public Shared Function Merge(ByVal strContactIDOld As String, ByVal strContactIDNew As String) As Boolean


        ' Each record is changed in memory, then validated, then saved. An invalid record stops
        ' the merge before it is written.
        For Each objTransactionDetail As clsGXTransactionDetails In prvGXTransactionDetails.GetListByContactID(strContactIDOld)
            objTransactionDetail.ContactID = strContactIDNew
            ' The Update results are not checked, so only validation failures lead to a False
            ' return.
            If Not objTransactionDetail.IsValidForInsertUpdateGen() Then Return False
            prvGXTransactionDetails.Update(objTransactionDetail)
        Next objTransactionDetail

        ' Payroll settings hold three separate contact references, each found and replaced by its
        ' own query below.
        For Each objPayrollSetting As clsGXPayrollSettings In prvGXPayrollSettings.GetListByWCBRemittanceContactID(strContactIDOld)
            objPayrollSetting.WCBRemittanceContactID = strContactIDNew
            If Not objPayrollSetting.IsValidForInsertUpdateGen() Then Return False
            prvGXPayrollSettings.Update(objPayrollSetting)
        Next objPayrollSetting
        For Each objPayrollSetting As clsGXPayrollSettings In prvGXPayrollSettings.GetListByQuebecRemittanceContactID(strContactIDOld)
            objPayrollSetting.QuebecRemittanceContactID = strContactIDNew
            If Not objPayrollSetting.IsValidForInsertUpdateGen() Then Return False
            prvGXPayrollSettings.Update(objPayrollSetting)
        Next objPayrollSetting
        For Each objPayrollSetting As clsGXPayrollSettings In prvGXPayrollSettings.GetListByCRARemittanceContactID(strContactIDOld)
            objPayrollSetting.CRARemittanceContactID = strContactIDNew
            If Not objPayrollSetting.IsValidForInsertUpdateGen() Then Return False
            prvGXPayrollSettings.Update(objPayrollSetting)
        Next objPayrollSetting

        ' Transactions are matched on PSAContactID only.
        For Each objTransaction As clsGXTransactions In prvGXTransactions.GetListByPSAContactID(strContactIDOld)
            objTransaction.PSAContactID = strContactIDNew
            If Not objTransaction.IsValidForInsertUpdateGen() Then Return False
            prvGXTransactions.Update(objTransaction)
        Next objTransaction

        ' Preferences hold five contact references, each found and replaced by its own query
        ' below.
        For Each objPreference As clsGXPreferences In prvGXPreferences.GetListByPOSCashContactID(strContactIDOld)
            objPreference.POSCashContactID = strContactIDNew
            If Not objPreference.IsValidForInsertUpdateGen() Then Return False
            prvGXPreferences.Update(objPreference)
        Next objPreference
        For Each objPreference As clsGXPreferences In prvGXPreferences.GetListByPSTPayableContactID(strContactIDOld)
            objPreference.PSTPayableContactID = strContactIDNew
            If Not objPreference.IsValidForInsertUpdateGen() Then Return False
            prvGXPreferences.Update(objPreference)
        Next objPreference
        For Each objPreference As clsGXPreferences In prvGXPreferences.GetListByPSTReceivableContactID(strContactIDOld)
            objPreference.PSTReceivableContactID = strContactIDNew
            If Not objPreference.IsValidForInsertUpdateGen() Then Return False
            prvGXPreferences.Update(objPreference)
        Next objPreference
        For Each objPreference As clsGXPreferences In prvGXPreferences.GetListByGSTPayableContactID(strContactIDOld)
            objPreference.GSTPayableContactID = strContactIDNew
            If Not objPreference.IsValidForInsertUpdateGen() Then Return False
            prvGXPreferences.Update(objPreference)
        Next objPreference
        For Each objPreference As clsGXPreferences In prvGXPreferences.GetListByGSTReceivableContactID(strContactIDOld)
            objPreference.GSTReceivableContactID = strContactIDNew
            If Not objPreference.IsValidForInsertUpdateGen() Then Return False
            prvGXPreferences.Update(objPreference)
        Next objPreference
        For Each objFMPROImportSaleSetting As clsGXFMPROImportSaleSettings In prvGXFMPROImportSaleSettings.GetListByContactID(strContactIDOld)
            objFMPROImportSaleSetting.ContactID = strContactIDNew
            If Not objFMPROImportSaleSetting.IsValidForInsertUpdateGen() Then Return False
            prvGXFMPROImportSaleSettings.Update(objFMPROImportSaleSetting)
        Next objFMPROImportSaleSetting

        ' Memorized transactions are changed through both PSAContactID and ContactID, in that
        ' order.
        For Each objMemorizedTransaction As clsGXMemorizedTransactions In prvGXMemorizedTransactions.GetListByPSAContactID(strContactIDOld)
            objMemorizedTransaction.PSAContactID = strContactIDNew
            If Not objMemorizedTransaction.IsValidForInsertUpdateGen Then Return False
            prvGXMemorizedTransactions.Update(objMemorizedTransaction)
        Next objMemorizedTransaction
        For Each objMemorizedTransaction As clsGXMemorizedTransactions In prvGXMemorizedTransactions.GetListByContactID(strContactIDOld)
            objMemorizedTransaction.ContactID = strContactIDNew
            If Not objMemorizedTransaction.IsValidForInsertUpdateGen Then Return False
            prvGXMemorizedTransactions.Update(objMemorizedTransaction)
        Next objMemorizedTransaction

        For Each objMemorizedTransactionDetail As clsGXMemorizedTransactionDetails In prvGXMemorizedTransactionDetails.GetListByContactID(strContactIDOld)
            objMemorizedTransactionDetail.ContactID = strContactIDNew
            If Not objMemorizedTransactionDetail.IsValidForInsertUpdateGen Then Return False
            prvGXMemorizedTransactionDetails.Update(objMemorizedTransactionDetail)
        Next objMemorizedTransactionDetail
        ' Reached only when every record in every table passed validation.
        Return True

    End Function

    ''' <summary>
    ''' The filter column is not bracketed here; the value is formatted by the same DbString used
    ''' for the boolean columns elsewhere.
    ''' </summary>
    Public Shared Function GetListActiveCustomerAll() As List(Of clsGXContacts)

            Return GetList("IsActiveCustomer = " & utlData.DbString(True), "[GeneralDisplayName]")

    End Function

    ''' <summary>
    ''' Same pattern as above, for IsActiveSupplier.
    ''' </summary>
    Public Shared Function GetListActiveSupplierAll() As List(Of clsGXContacts)

            Return GetList("IsActiveSupplier = " & utlData.DbString(True), "[GeneralDisplayName]")

    End Function

    ''' <summary>
    ''' Same pattern as above, for IsActivePersonal.
    ''' </summary>
    Public Shared Function GetListActivePersonalAll() As List(Of clsGXContacts)

            Return GetList("IsActivePersonal = " & utlData.DbString(True), "[GeneralDisplayName]")

    End Function

    ''' <summary>
    ''' Counts as a duplicate when any stored row has the same company, first and last name. This
    ''' includes obj's own row if it is already saved, so on an update it returns True for the
    ''' record itself.
    ''' </summary>
    Public Shared Function IsDuplicate(ByVal obj As clsGXContacts) As Boolean

            If GetByCompanyNameFirstNameLastName(obj.CompanyName, obj.FirstName, obj.LastName) Is Nothing Then Return False

            Return True

    End Function

End Class
End Namespace
