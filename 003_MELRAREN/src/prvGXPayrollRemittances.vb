''' <summary>
''' Maps rows of the PayrollRemittances table to clsGXPayrollRemittances objects and back. Each SQL
''' statement is built as a string of literal values using utlData.DbString or DbStringFK, then run
''' through the shared glbConnections.Connection. Every read goes through GetSelectString, which
''' fixes the column order that MapToObject reads by ordinal, and then through GetDataReader; each
''' list, dictionary and hashtable loader drains that reader and closes it. Writes are keyed on
''' PayrollRemittanceID: Insert first fills in blank GUIDs, while Update and Delete target that key,
''' and the filter-based deletes load the matching rows and remove them one at a time. A few further
''' queries work out the next remittance number and the latest stop dates.
''' </summary>
Friend Class prvGXPayrollRemittances

    '=========================================================================================================================================
    Public Shared Function Insert(ByRef obj As MELRAREN.clsGXPayrollRemittances) As Integer

        Dim strCmd As String

        ' Blank IDs are replaced with fresh GUIDs before the statement is built, so after Insert
        ' the caller's object carries the same keys that were written to the row.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
        If obj.PayrollRemittanceID = String.Empty Then obj.PayrollRemittanceID = glbConnections.Connection.GetGuid

        ' The column list and the VALUES list below are matched by position, so a column added to
        ' one must be added at the same place in the other.
        strCmd = "INSERT INTO [PayrollRemittances] ("
        strCmd = strCmd & "[RowID],"
        strCmd = strCmd & "[PayrollRemittanceID],"
        strCmd = strCmd & "[PayrollRemittanceNumber],"
        strCmd = strCmd & "[StartDate],"
        strCmd = strCmd & "[StopDate],"
        strCmd = strCmd & "[RemittanceType],"
        strCmd = strCmd & "[HSFRate],"
        strCmd = strCmd & "[TransactionID]) VALUES ("
        strCmd = strCmd & utlData.DbString(obj.RowID) & ","
        strCmd = strCmd & utlData.DbString(obj.PayrollRemittanceID) & ","
        strCmd = strCmd & utlData.DbString(obj.PayrollRemittanceNumber) & ","
        strCmd = strCmd & utlData.DbString(obj.StartDate) & ","
        strCmd = strCmd & utlData.DbString(obj.StopDate) & ","
        strCmd = strCmd & utlData.DbString(obj.RemittanceType) & ","
        strCmd = strCmd & utlData.DbString(obj.HSFRate) & ","
        ' TransactionID is formatted with DbStringFK, the same helper every TransactionID filter
        ' in this class uses, so stored values and lookups are written the same way.
        strCmd = strCmd & utlData.DbStringFK(obj.TransactionID) & ");"

        ' The result of Connection.Execute is passed back to the caller unchanged.
        Insert = glbConnections.Connection.Execute(strCmd)

    End Function

    '=========================================================================================================================================
    Public Shared Function Update(ByRef obj As MELRAREN.clsGXPayrollRemittances) As Integer

        Dim strCmd As String

        ' Every column except RowID and PayrollRemittanceID is rewritten. The row is chosen by
        ' GetPkWhereClause, so changing PayrollRemittanceID on obj makes Update target a different
        ' row rather than rename this one.
        strCmd = "UPDATE [PayrollRemittances] SET "
        strCmd = strCmd & "[PayrollRemittanceNumber] = " & utlData.DbString(obj.PayrollRemittanceNumber) & ","
        strCmd = strCmd & "[StartDate] = " & utlData.DbString(obj.StartDate) & ","
        strCmd = strCmd & "[StopDate] = " & utlData.DbString(obj.StopDate) & ","
        strCmd = strCmd & "[RemittanceType] = " & utlData.DbString(obj.RemittanceType) & ","
        strCmd = strCmd & "[HSFRate] = " & utlData.DbString(obj.HSFRate) & ","
        strCmd = strCmd & "[TransactionID] = " & utlData.DbStringFK(obj.TransactionID)
        ' The WHERE fragment begins with a space, so it can be appended straight after the last
        ' SET value.
        strCmd = strCmd & GetPkWhereClause(obj)

        Update = glbConnections.Connection.Execute(strCmd)

    End Function

    '=========================================================================================================================================
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        ' Builds the unlimited statement and then replaces its leading "SELECT " (7 characters)
        ' with a TOP clause; for intRows = 5 the result begins "SELECT TOP(5) [RowID], ...". This
        ' relies on the other overload always starting with exactly "SELECT ".
        GetSelectString = GetSelectString(strWhere, strOrderBy)
        GetSelectString = "SELECT TOP(" & utlData.DbString(intRows) & ") " & GetSelectString.Substring(7)

    End Function

    '=========================================================================================================================================
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        GetSelectString = "SELECT "
        ' MapToObject reads these columns by ordinal 0 to 7, so any reordering or added column
        ' here must be matched there.
        GetSelectString = GetSelectString & "[RowID], [PayrollRemittanceID], [PayrollRemittanceNumber], [StartDate], [StopDate], [RemittanceType], [HSFRate], [TransactionID] "
        GetSelectString = GetSelectString & "FROM [PayrollRemittances]"

        ' An empty strWhere or strOrderBy omits that clause entirely. Both strings are inserted as
        ' raw SQL, so callers pass values already formatted with the utlData helpers, as every
        ' caller in this class does.
        If Len(strWhere) > 0 Then
            GetSelectString = GetSelectString & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            GetSelectString = GetSelectString & " ORDER BY " & strOrderBy
        End If

    End Function

    '=========================================================================================================================================
    Public Shared Function Exists(ByVal strPayrollRemittanceID As String) As Boolean

        Dim strWhere As String = String.Empty

        ' Any count above zero counts as existing.
        Exists = Count("[PayrollRemittanceID] = " & utlData.DbString(strPayrollRemittanceID)) > 0

    End Function

    '=========================================================================================================================================
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

        ' Unlike Exists, this requires exactly one match, so zero rows or several rows with the
        ' same RowID both give False.
        ExistsByRowID = glbConnections.Connection.Count("[PayrollRemittances]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1

    End Function

    '=========================================================================================================================================
    Public Shared Function Count(ByVal strWhere As String) As Integer

        ' The filter is passed to Connection.Count as raw SQL against the bracketed table name;
        ' CountAll passes an empty filter here.
        Count = glbConnections.Connection.Count("[PayrollRemittances]", strWhere)

    End Function

    '=========================================================================================================================================
    Private Shared Function GetPkWhereClause(ByRef obj As MELRAREN.clsGXPayrollRemittances) As String

        GetPkWhereClause = " WHERE "
        ' PayrollRemittanceID is the only key column used by Update and Delete.
        GetPkWhereClause = GetPkWhereClause & "[PayrollRemittanceID] = " & utlData.DbString(obj.PayrollRemittanceID)

    End Function

    '=========================================================================================================================================
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

        ' The caller owns the returned reader and must Close it, as every loader below does after
        ' its loop.
        GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

    End Function

    '=========================================================================================================================================
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

        ' Same as the overload above, but limited to intRows rows through the TOP form of
        ' GetSelectString.
        GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function

    '=========================================================================================================================================
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As System.Data.DataSet

        ' Uses the unlimited select, so the data set holds every row matching strWhere.
        GetDataSet = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function

    '=========================================================================================================================================
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPayrollRemittances

        ' Reads the reader's current row, so Read must already have returned True. Ordinals 0 to 7
        ' follow the column order in GetSelectString.
        MapToObject = New clsGXPayrollRemittances

        With MapToObject
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.PayrollRemittanceID, 1)
            rdr.MapValue(.PayrollRemittanceNumber, 2)
            rdr.MapValue(.StartDate, 3)
            rdr.MapValue(.StopDate, 4)
            rdr.MapValue(.RemittanceType, 5)
            rdr.MapValue(.HSFRate, 6)
            rdr.MapValue(.TransactionID, 7)
        End With

    End Function

    '=========================================================================================================================================
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Hashtable

        Dim rdr As clsDbReader
        Dim obj As MELRAREN.clsGXPayrollRemittances

        GetHashTable = New System.Collections.Hashtable

        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read

            obj = MapToObject(rdr)
            ' Rows are keyed by GetListKey, and Hashtable.Add throws on a duplicate key, so two
            ' rows sharing a key stop the load.
            GetHashTable.Add(obj.GetListKey, obj)

        Loop

        rdr.Close()

    End Function

    '=========================================================================================================================================
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.ArrayList

        Dim rdr As clsDbReader
        Dim obj As MELRAREN.clsGXPayrollRemittances

        GetArrayList = New System.Collections.ArrayList

        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read

            obj = MapToObject(rdr)
            ' Objects are kept in reader order, which follows strOrderBy when one is given, with
            ' no key.
            GetArrayList.Add(obj)

        Loop

        rdr.Close()

    End Function

    '=========================================================================================================================================
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.List(Of MELRAREN.clsGXPayrollRemittances)

        Dim rdr As clsDbReader

        GetList = New System.Collections.Generic.List(Of MELRAREN.clsGXPayrollRemittances)

        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read

            ' Builds the typed list in the order the rows are returned.
            GetList.Add(MapToObject(rdr))

        Loop

        rdr.Close()

    End Function

    '=========================================================================================================================================
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As System.Collections.Generic.List(Of MELRAREN.clsGXPayrollRemittances)

        Dim rdr As clsDbReader

        GetTopList = New System.Collections.Generic.List(Of MELRAREN.clsGXPayrollRemittances)

        ' Without strOrderBy, which intRows rows the database returns is not defined by the query.
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read

            GetTopList.Add(MapToObject(rdr))

        Loop

        rdr.Close()

    End Function

    '=========================================================================================================================================
    Public Shared Function GetListAll() As System.Collections.Generic.List(Of MELRAREN.clsGXPayrollRemittances)

        ' Empty filter and ordering give every row in database order.
        GetListAll = GetList("", "")

    End Function

    '=========================================================================================================================================
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, MELRAREN.clsGXPayrollRemittances)

        Dim rdr As clsDbReader
        Dim obj As MELRAREN.clsGXPayrollRemittances

        GetDictionary = New System.Collections.Generic.Dictionary(Of String, MELRAREN.clsGXPayrollRemittances)

        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read

            obj = MapToObject(rdr)
            ' Dictionary.Add throws ArgumentException when two rows produce the same GetListKey.
            GetDictionary.Add(obj.GetListKey, obj)

        Loop

        rdr.Close()

    End Function

    '=========================================================================================================================================
    Public Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, MELRAREN.clsGXPayrollRemittances)

        ' Loads every row keyed by GetListKey, under the same duplicate-key rule as GetDictionary.
        GetDictionaryAll = GetDictionary("", "")

    End Function

    '=========================================================================================================================================
    Public Shared Function CountAll() As Integer

        ' Passes an empty filter, so Count is asked about every row.
        CountAll = Count("")

    End Function

    '=========================================================================================================================================
    Public Shared Function GetByKey(ByVal strPayrollRemittanceID As String) As clsGXPayrollRemittances

        Dim rdr As clsDbReader
        Dim obj As MELRAREN.clsGXPayrollRemittances = Nothing
        Dim strWhere As String = String.Empty

        ' An empty key returns Nothing without touching the database.
        If strPayrollRemittanceID = String.Empty Then Return Nothing

        rdr = GetDataReader("[PayrollRemittanceID] = " & utlData.DbString(strPayrollRemittanceID), "")
        ' Each pass overwrites obj, so if several rows matched, the last one read is returned; no
        ' match leaves Nothing.
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        GetByKey = obj

    End Function

    '=========================================================================================================================================
    Public Shared Function GetByRowID(ByVal strRowID As String) As MELRAREN.clsGXPayrollRemittances

        Dim rdr As clsDbReader
        Dim obj As MELRAREN.clsGXPayrollRemittances = Nothing
        Dim strWhere As String = String.Empty

        ' There is no empty-string check here, so an empty RowID still runs a query, and it
        ' returns Nothing unless a row has that RowID.
        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        GetByRowID = obj

    End Function

    '=========================================================================================================================================
    Private Shared Function DeleteByKey(ByVal strPayrollRemittanceID As String) As Integer

        Dim strCmd As String

        strCmd = "DELETE FROM [PayrollRemittances] WHERE "
        ' Deletes by primary key only; the public route to it is Delete, which takes the key from
        ' an object.
        strCmd = strCmd & "[PayrollRemittanceID] = " & utlData.DbString(strPayrollRemittanceID)

        DeleteByKey = glbConnections.Connection.Execute(strCmd)

    End Function

    '=========================================================================================================================================
    Public Shared Function Delete(ByRef obj As MELRAREN.clsGXPayrollRemittances) As Integer

        ' Only PayrollRemittanceID is read from obj; its other fields play no part.
        Return DeleteByKey(obj.PayrollRemittanceID)

    End Function

    '=========================================================================================================================================
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        ' Matching rows are loaded first and then deleted one at a time by key, summing what each
        ' Execute returns. The function's result starts at 0, so no matches returns 0, and three
        ' matches whose deletes each return 1 give 3.
        For Each obj As MELRAREN.clsGXPayrollRemittances In GetList(strWhere, "")
            DeleteWhere = DeleteWhere + Delete(obj)
        Next

    End Function

    '=========================================================================================================================================
    Public Shared Function DeleteAll() As Integer

        ' An empty filter selects every row, so the whole table is deleted row by row through
        ' Delete.
        DeleteAll = DeleteWhere("")

    End Function

    '=========================================================================================================================================
    Public Shared Function CountByTransactionID(ByVal strTransactionID As String) As Integer

        ' Counts remittances linked to one transaction, formatting the ID with DbStringFK as
        ' Insert and Update write it.
        CountByTransactionID = glbConnections.Connection.Count("[PayrollRemittances]", "[TransactionID] = " & utlData.DbStringFK(strTransactionID))

    End Function

    '=========================================================================================================================================
    Public Shared Function GetListByTransactionID(ByVal strTransactionID As String) As System.Collections.Generic.List(Of MELRAREN.clsGXPayrollRemittances)

        ' The list comes back in database order, since no ordering is passed.
        GetListByTransactionID = GetList("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")

    End Function

    '=========================================================================================================================================
    Public Shared Function GetDictionaryByTransactionID(ByVal strTransactionID As String) As System.Collections.Generic.Dictionary(Of String, MELRAREN.clsGXPayrollRemittances)

        ' Uses GetDictionary, so duplicate GetListKey values among the transaction's rows throw.
        GetDictionaryByTransactionID = GetDictionary("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")

    End Function

    '=========================================================================================================================================
    Public Shared Function DeleteByTransactionID(ByVal strTransactionID As String) As Integer

        ' Goes through DeleteWhere, so the matching rows are loaded and deleted one at a time by
        ' key.
        DeleteByTransactionID = DeleteWhere("[TransactionID] = " & utlData.DbStringFK(strTransactionID))

    End Function

    '=========================================================================================================================================
    Public Shared Function GetNextRemitNumber(ByVal intRemittanceType As MELRAREN.mgrGXStatic.genmPayrollRemittanceType, ByVal dtmStopDate As Date) As Integer

        Dim strCmd As String
        ' The year bounds are taken from dtmStopDate's year, from January 1 to December 31; both
        ' ends are inclusive in the query below.
        Dim dtmYearStart As New Date(dtmStopDate.Year, 1, 1)
        Dim dtmYearStop As New Date(dtmStopDate.Year, 12, 31)

        strCmd = "SELECT MAX([PayrollRemittanceNumber]) " _
                 & "FROM [PayrollRemittances] WHERE [RemittanceType] = " & utlData.DbString(CInt(intRemittanceType))
        ' Numbering restarts each calendar year of the stop date. Only rows whose stop date lies
        ' within that year are counted.
        strCmd = strCmd & " AND [StopDate] >= " & utlData.DbString(dtmYearStart) & " And [StopDate] <= " & utlData.DbString(dtmYearStop)

        ' One is added to the largest number found for this type and year, and the result is never
        ' below 1: a maximum of 7 gives 8, while a result of 0 from GetItemInteger gives 1.
        Return Math.Max(glbConnections.Connection.GetItemInteger(strCmd) + 1, 1)

    End Function

    '=========================================================================================================================================
    Public Shared Function GetLastRemitDate() As Date

        ' Takes the latest StopDate across all remittance types.
        Return glbConnections.Connection.GetItemDateTime("SELECT MAX([StopDate]) FROM [PayrollRemittances]")

    End Function

    '=========================================================================================================================================
    Public Shared Function GetLastByTypeBeforeDate(ByVal intRemittanceType As MELRAREN.mgrGXStatic.genmPayrollRemittanceType, ByVal dteDate As Date) As clsGXPayrollRemittances

        Dim lstObjs As List(Of clsGXPayrollRemittances)

        ' Includes rows whose StopDate equals dteDate. Ordering by StopDate descending puts the
        ' latest match first, although every matching row is loaded to pick that one.
        lstObjs = GetList("[RemittanceType] = " & utlData.DbString(CInt(intRemittanceType)) & " AND [StopDate] <= " & utlData.DbString(dteDate), _
                          "[StopDate] DESC")

        ' Returns Nothing when no remittance of this type ends on or before dteDate.
        Return If(lstObjs.Count > 0, lstObjs(0), Nothing)

    End Function

End Class
