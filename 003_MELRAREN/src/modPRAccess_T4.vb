''' <summary>
''' Provides static data access for two tables, T4Settings and TaxRemittances. It builds SQL text by
''' concatenating values formatted with utlData.DbString or DbStringFK and runs that text on the
''' shared glbConnections.Connection. Reads go from GetSelectString to GetDataReader, then row by
''' row through MapToObject, which copies columns by position into a new object. Each row is then
''' added to a list, ArrayList, Hashtable or Dictionary, and the reader is closed. Writes insert or
''' update one object by its ID column, and bulk deletes first load the matching rows and then
''' delete them one by one by key. The strWhere and strOrderBy arguments are raw SQL fragments
''' appended as given. The TaxRemittances class adds lookups by TransactionID and date or number
''' maxima scoped to a fiscal year from mgrGXFiscalYears.
''' </summary>
Friend Class prvGXT4Settings
	
	''' <summary>
	''' Assigns a new GUID from the connection to RowID and T4SettingID when either is empty, so
	''' afterwards the caller's object holds the keys that were written; values already set are kept
	''' and inserted as they are. Returns whatever Execute returns for the INSERT.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXT4Settings) As Int32
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.T4SettingID = String.Empty Then obj.T4SettingID = glbConnections.Connection.GetGuid()

        Dim sql As String
		' The column list and the VALUES list must stay in the same order; a new column has to be
		' added in both, in GetSelectString, and at the next ordinal in MapToObject.
		sql = "INSERT INTO [T4Settings] ("
		sql = sql & "[RowID],"
		sql = sql & "[T4SettingID],"
		sql = sql & "[SubmissionReferenceID],"
		sql = sql & "[TransmitterNumber],"
		sql = sql & "[LanguageOfCommunication],"
		sql = sql & "[ContactName],"
		sql = sql & "[ContactAreaCode],"
		sql = sql & "[ContactTelephoneNumber],"
		sql = sql & "[ContactExtensionNumber],"
		sql = sql & "[ContactEmailAddress],"
		sql = sql & "[Proprietor1SIN],"
		sql = sql & "[Proprietor2SIN]) VALUES ("
		sql = sql & utlData.DbString(obj.RowID) & ","
		sql = sql & utlData.DbString(obj.T4SettingID) & ","
		sql = sql & utlData.DbString(obj.SubmissionReferenceID) & ","
		sql = sql & utlData.DbString(obj.TransmitterNumber) & ","
		sql = sql & utlData.DbString(obj.LanguageOfCommunication) & ","
		sql = sql & utlData.DbString(obj.ContactName) & ","
		sql = sql & utlData.DbString(obj.ContactAreaCode) & ","
		sql = sql & utlData.DbString(obj.ContactTelephoneNumber) & ","
		sql = sql & utlData.DbString(obj.ContactExtensionNumber) & ","
		sql = sql & utlData.DbString(obj.ContactEmailAddress) & ","
		sql = sql & utlData.DbString(obj.Proprietor1SIN) & ","
		sql = sql & utlData.DbString(obj.Proprietor2SIN) & ");"

		Return glbConnections.Connection.Execute(sql)

    End Function


    ''' <summary>
    ''' Rewrites every data column of the row whose T4SettingID matches; RowID and T4SettingID
    ''' themselves are never changed, and an unknown key matches no row.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXT4Settings) As Int32

        Dim sql As String
		sql = "UPDATE [T4Settings] SET "
		sql = sql & "[SubmissionReferenceID] = " & utlData.DbString(obj.SubmissionReferenceID) & ","
		sql = sql & "[TransmitterNumber] = " & utlData.DbString(obj.TransmitterNumber) & ","
		sql = sql & "[LanguageOfCommunication] = " & utlData.DbString(obj.LanguageOfCommunication) & ","
		sql = sql & "[ContactName] = " & utlData.DbString(obj.ContactName) & ","
		sql = sql & "[ContactAreaCode] = " & utlData.DbString(obj.ContactAreaCode) & ","
		sql = sql & "[ContactTelephoneNumber] = " & utlData.DbString(obj.ContactTelephoneNumber) & ","
		sql = sql & "[ContactExtensionNumber] = " & utlData.DbString(obj.ContactExtensionNumber) & ","
		sql = sql & "[ContactEmailAddress] = " & utlData.DbString(obj.ContactEmailAddress) & ","
		sql = sql & "[Proprietor1SIN] = " & utlData.DbString(obj.Proprietor1SIN) & ","
		sql = sql & "[Proprietor2SIN] = " & utlData.DbString(obj.Proprietor2SIN)
		' GetPkWhereClause supplies the leading space and the WHERE keyword, so no separator is
		' added after the last SET item.
		sql = sql & GetPkWhereClause(obj)

		Return glbConnections.Connection.Execute(sql)

    End Function


    ''' <summary>
    ''' Builds the unbounded query first and then replaces its leading "SELECT " with "SELECT TOP(n)
    ''' ".
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As String

        Dim sql As String
		sql = GetSelectString(strWhere, strOrderBy)
		' Substring(7) drops exactly the seven characters "SELECT " that the two-argument overload
		' starts with. For intRows 5, "SELECT [RowID], ..." becomes "SELECT TOP(" plus DbString(5)
		' plus ") [RowID], ...", so changing that prefix would break this cut.
		sql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & sql.Substring(7)

		Return sql

    End Function


    ''' <summary>
    ''' The column order here fixes the ordinals MapToObject reads: 0 for RowID through 11 for
    ''' Proprietor2SIN.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim sql As String
        sql = "SELECT "
        sql = sql & "[RowID], [T4SettingID], [SubmissionReferenceID], [TransmitterNumber], [LanguageOfCommunication], [ContactName], [ContactAreaCode], [ContactTelephoneNumber], [ContactExtensionNumber], [ContactEmailAddress], [Proprietor1SIN], [Proprietor2SIN] "
        sql = sql & "FROM [T4Settings]"

        ' strWhere and strOrderBy are inserted as raw SQL text. An empty or Nothing value leaves
        ' the clause out, because Len returns 0 for both, and this is how the "All" methods read
        ' every row.
        If (Len(strWhere) > 0) Then sql = sql & " WHERE " & strWhere
        If (Len(strOrderBy) > 0) Then sql = sql & " ORDER BY " & strOrderBy

        Return sql

    End Function

	
	''' <summary>
	''' True when one or more rows carry the given T4SettingID, as counted through Count.
	''' </summary>
	Public Shared Function Exists(strT4SettingID As String) As Boolean

        Dim sql As String
        sql = String.Empty

		Return Count("[T4SettingID] = " & utlData.DbString(strT4SettingID)) > 0

    End Function


	''' <summary>
	''' Formats the value with DbStringFK rather than DbString and requires exactly one match, so
	''' both zero rows and duplicated RowIDs give False.
	''' </summary>
	Public Shared Function ExistsByRowID(strRowID As String) As Boolean
		
		Return glbConnections.Connection.Count("[T4Settings]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
        
    End Function


	''' <summary>
	''' Passes strWhere unchanged to the connection's Count for this table; CountAll passes an empty
	''' string to count every row.
	''' </summary>
	Public Shared Function Count(strWhere As String) As Int32
		
		Return glbConnections.Connection.Count("[T4Settings]", strWhere)

	End Function


	''' <summary>
	''' Returns " WHERE [T4SettingID] = value" with its leading space, ready to be appended after a
	''' SET list.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXT4Settings) As String

		Dim sql As String = String.Empty
		sql = sql & " WHERE " & "[T4SettingID] = " & utlData.DbString(obj.T4SettingID)
        
		Return sql

	End Function


	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
		
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

	End Function


	''' <summary>
	''' Reached through GetTopList, which limits the read to intRows rows.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As clsDbReader
		
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

	End Function


	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

	End Function


	''' <summary>
	''' Creates a fresh object and fills it from the reader's current row by column position. The
	''' reader must already be advanced by Read and must come from GetSelectString's column order.
	''' </summary>
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXT4Settings

		Dim obj As clsGXT4Settings
		obj = New clsGXT4Settings()

        ' Each ordinal matches the SELECT list, so inserting a column in the middle of that list
        ' shifts every later index here.
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.T4SettingID, 1)
        rdr.MapValue(obj.SubmissionReferenceID, 2)
        rdr.MapValue(obj.TransmitterNumber, 3)
        rdr.MapValue(obj.LanguageOfCommunication, 4)
        rdr.MapValue(obj.ContactName, 5)
        rdr.MapValue(obj.ContactAreaCode, 6)
        rdr.MapValue(obj.ContactTelephoneNumber, 7)
        rdr.MapValue(obj.ContactExtensionNumber, 8)
        rdr.MapValue(obj.ContactEmailAddress, 9)
        rdr.MapValue(obj.Proprietor1SIN, 10)
        rdr.MapValue(obj.Proprietor2SIN, 11)

        Return obj

    End Function


    ''' <summary>
    ''' Keys each object by GetListKey; Hashtable.Add throws when a second row yields the same key.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Collections.Hashtable

		Dim hshTbl As Collections.Hashtable
        Dim rdr As clsDbReader
        Dim obj As clsGXT4Settings

		hshTbl = New Collections.Hashtable()

		rdr = GetDataReader(strWhere, strOrderBy)

		' Read advances one row per pass and returns False after the last row, which ends the
		' loop; an empty result gives an empty table.
		While rdr.Read()
			obj = MapToObject(rdr)
			hshTbl.Add(obj.GetListKey(), obj)
		End While

		rdr.Close()

		Return hshTbl

	End Function


	''' <summary>
	''' Keeps rows in the order the query returns them, so strOrderBy controls the list order.
	''' </summary>
	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim arl As ArrayList
        Dim rdr As clsDbReader
        Dim obj As clsGXT4Settings

		arl = New ArrayList()

		rdr = GetDataReader(strWhere, strOrderBy)

		While rdr.Read()
			obj = MapToObject(rdr)
			arl.Add(obj)
		End While

		rdr.Close()

		Return arl

	End Function


    ''' <summary>
    ''' Typed list in query order, used by GetListAll, DeleteWhere and the filtered list helpers.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXT4Settings)
		
		Dim lst As List(Of clsGXT4Settings)
		Dim rdr As clsDbReader

		lst = New List(Of clsGXT4Settings)

		rdr = GetDataReader(strWhere, strOrderBy)

		While rdr.Read()
			lst.Add(MapToObject(rdr))
		End While

		rdr.Close()

		Return lst

    End Function


    ''' <summary>
    ''' Same as GetList but capped at intRows rows through the TOP form of the query; without an
    ''' ORDER BY, which rows fill the cap is left to the database.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As List(Of clsGXT4Settings)

        Dim lst As List(Of clsGXT4Settings)
        Dim rdr As clsDbReader

        lst = New List(Of clsGXT4Settings)

        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        While rdr.Read()
            lst.Add(MapToObject(rdr))
        End While

        rdr.Close()

        Return lst

    End Function


	Public Shared Function GetListAll() As List(Of clsGXT4Settings)

		Return GetList(String.Empty, String.Empty)

	End Function

	
	''' <summary>
	''' Dictionary.Add throws ArgumentException when two rows share a GetListKey value.
	''' </summary>
	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Generic.Dictionary(Of String, clsGXT4Settings)

        Dim dct As Generic.Dictionary(Of String, clsGXT4Settings)
        Dim rdr As clsDbReader
        Dim obj As clsGXT4Settings

        dct = New Generic.Dictionary(Of String, clsGXT4Settings)

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read()
            obj = MapToObject(rdr)
            dct.Add(obj.GetListKey, obj)
        End While

        rdr.Close()

        Return dct

    End Function


    Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXT4Settings)

        Return GetDictionary(String.Empty, String.Empty)

    End Function


    Public Shared Function CountAll() As Int32

		Return Count(String.Empty)

	End Function


	''' <summary>
	''' Returns the object for the matching row, or Nothing when no row matches. If several rows
	''' matched, each one overwrites obj and the last one read is returned.
	''' </summary>
	Public Shared Function GetByKey(strT4SettingID As String) As clsGXT4Settings

        Dim obj As clsGXT4Settings 
        obj = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String
        Dim strOrderBy As String
        strWhere = String.Empty
        strOrderBy = String.Empty

        ' An empty key returns Nothing at once, without querying the database.
        If (strT4SettingID = String.Empty) Then Return Nothing

        rdr = GetDataReader("[T4SettingID] = " & utlData.DbString(strT4SettingID), "")

        While rdr.Read() 
            obj = MapToObject(rdr)
        End While

        rdr.Close()

        Return obj

    End Function


	''' <summary>
	''' Unlike GetByKey there is no empty-string check, so an empty RowID still runs the query and
	''' yields Nothing unless a row stores that value.
	''' </summary>
	Public Shared Function GetByRowID(strRowID As String) As clsGXT4Settings

        Dim obj As clsGXT4Settings 
        obj = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String
        Dim strOrderBy As String
        strWhere = String.Empty
        strOrderBy = String.Empty

        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")

        While rdr.Read() 
            obj = MapToObject(rdr)
        End While

        rdr.Close()

        Return obj

	End Function


	''' <summary>
	''' Deletes by key only; outside code reaches it through Delete, which passes the object's
	''' T4SettingID.
	''' </summary>
	Private Shared Function DeleteByKey(ByVal strT4SettingID As String) As Int32

        Dim sql As String
        sql = "DELETE FROM [T4Settings] WHERE "
        sql = sql & "[T4SettingID] = " & utlData.DbString(strT4SettingID)

        Return glbConnections.Connection.Execute(sql)

    End Function


    Public Shared Function Delete(ByRef obj As clsGXT4Settings) As Int32

        Return DeleteByKey(obj.T4SettingID)

    End Function


    ''' <summary>
    ''' Loads every row matching strWhere, deletes each one by its key in turn and sums the Execute
    ''' results. An empty strWhere selects all rows, and no matches returns 0 because the total
    ''' starts at the Int32 default.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Int32

		Dim intTotalRowsAffected As Int32
		
		For Each obj As clsGXT4Settings In GetList(strWhere, String.Empty)
            intTotalRowsAffected = (intTotalRowsAffected + Delete(obj))
        Next
 
		Return intTotalRowsAffected

    End Function


    ''' <summary>
    ''' DeleteWhere with an empty filter, so every row is removed by its own DELETE statement.
    ''' </summary>
    Public Shared Function DeleteAll() As Int32

        Return DeleteWhere(String.Empty)

    End Function

End Class

''' <summary>
''' Follows the same pattern as the settings class for the TaxRemittances table. It adds queries by
''' TransactionID and per-type maxima of StopDate and TaxRemittanceNumber.
''' </summary>
Friend Class prvGXTaxRemittances
	
	''' <summary>
	''' Fills an empty RowID or TaxRemittanceID with a new GUID before building the INSERT.
	''' TransactionID is formatted with DbStringFK while the other values use DbString.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXTaxRemittances) As Int32
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.TaxRemittanceID = String.Empty Then obj.TaxRemittanceID = glbConnections.Connection.GetGuid()
		
		Dim sql As String
		sql = "INSERT INTO [TaxRemittances] ("
		sql = sql & "[RowID],"
		sql = sql & "[TaxRemittanceID],"
		sql = sql & "[TaxRemittanceNumber],"
		sql = sql & "[StartDate],"
		sql = sql & "[StopDate],"
		sql = sql & "[RemittanceType],"
		sql = sql & "[TransactionID]) VALUES ("
		sql = sql & utlData.DbString(obj.RowID) & ","
		sql = sql & utlData.DbString(obj.TaxRemittanceID) & ","
		sql = sql & utlData.DbString(obj.TaxRemittanceNumber) & ","
		sql = sql & utlData.DbString(obj.StartDate) & ","
		sql = sql & utlData.DbString(obj.StopDate) & ","
		sql = sql & utlData.DbString(obj.RemittanceType) & ","
		sql = sql & utlData.DbStringFK(obj.TransactionID) & ");"

		Return glbConnections.Connection.Execute(sql)
    End Function


    ''' <summary>
    ''' Updates the number, dates, type and TransactionID of the row matching TaxRemittanceID; the
    ''' key and RowID are left untouched.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXTaxRemittances) As Int32

        Dim sql As String
		sql = "UPDATE [TaxRemittances] SET "
		sql = sql & "[TaxRemittanceNumber] = " & utlData.DbString(obj.TaxRemittanceNumber) & ","
		sql = sql & "[StartDate] = " & utlData.DbString(obj.StartDate) & ","
		sql = sql & "[StopDate] = " & utlData.DbString(obj.StopDate) & ","
		sql = sql & "[RemittanceType] = " & utlData.DbString(obj.RemittanceType) & ","
		sql = sql & "[TransactionID] = " & utlData.DbStringFK(obj.TransactionID)
		sql = sql & GetPkWhereClause(obj)

		Return glbConnections.Connection.Execute(sql)

    End Function


    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As String

        Dim sql As String
		sql = GetSelectString(strWhere, strOrderBy)
		' Uses the same seven-character cut as the settings class, replacing "SELECT " with
		' "SELECT TOP(n) ".
		sql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & sql.Substring(7)

		Return sql

    End Function


    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim sql As String
        sql = "SELECT "
        ' The ordinals 0 to 6 in MapToObject follow this order, RowID first and TransactionID
        ' last.
        sql = sql & "[RowID], [TaxRemittanceID], [TaxRemittanceNumber], [StartDate], [StopDate], [RemittanceType], [TransactionID] "
        sql = sql & "FROM [TaxRemittances]"

        If (Len(strWhere) > 0) Then sql = sql & " WHERE " & strWhere
        If (Len(strOrderBy) > 0) Then sql = sql & " ORDER BY " & strOrderBy

        Return sql

    End Function


    Public Shared Function Exists(ByVal strTaxRemittanceID As String) As Boolean

        Dim sql As String
        sql = String.Empty

        Return Count("[TaxRemittanceID] = " & utlData.DbString(strTaxRemittanceID)) > 0

    End Function


    ''' <summary>
    ''' Exactly one row with the RowID gives True; zero rows or more than one give False.
    ''' </summary>
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

        Return glbConnections.Connection.Count("[TaxRemittances]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1

    End Function


    Public Shared Function Count(ByVal strWhere As String) As Int32

        Return glbConnections.Connection.Count("[TaxRemittances]", strWhere)

	End Function


	Private Shared Function GetPkWhereClause(ByRef obj As clsGXTaxRemittances) As String

		Dim sql As String
        sql = String.Empty
		sql = sql & " WHERE " & "[TaxRemittanceID] = " & utlData.DbString(obj.TaxRemittanceID)

		Return sql

	End Function


    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

    End Function


    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function


    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function


    ''' <summary>
    ''' Fills a new object from the reader's current row by position; the reader must come from
    ''' GetSelectString's query.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXTaxRemittances

        Dim obj As New clsGXTaxRemittances()

        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.TaxRemittanceID, 1)
        rdr.MapValue(obj.TaxRemittanceNumber, 2)
        rdr.MapValue(obj.StartDate, 3)
        rdr.MapValue(obj.StopDate, 4)
        rdr.MapValue(obj.RemittanceType, 5)
        rdr.MapValue(obj.TransactionID, 6)

        Return obj

    End Function


    ''' <summary>
    ''' Hashtable.Add throws if two remittances produce the same GetListKey.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Collections.Hashtable

        Dim hshTbl As Collections.Hashtable
        Dim rdr As clsDbReader
        Dim obj As clsGXTaxRemittances

        hshTbl = New Collections.Hashtable()

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read()
            obj = MapToObject(rdr)
            hshTbl.Add(obj.GetListKey(), obj)
        End While

        rdr.Close()

        Return hshTbl

    End Function


    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim arl As ArrayList
        Dim rdr As clsDbReader
        Dim obj As clsGXTaxRemittances

        arl = New ArrayList()

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read()
            obj = MapToObject(rdr)
            arl.Add(obj)
        End While

        rdr.Close()

        Return arl

    End Function


    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXTaxRemittances)

        Dim lst As List(Of clsGXTaxRemittances)
        Dim rdr As clsDbReader

        lst = New List(Of clsGXTaxRemittances)

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read()
            lst.Add(MapToObject(rdr))
        End While

        rdr.Close()

        Return lst

    End Function


    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As List(Of clsGXTaxRemittances)

        Dim lst As List(Of clsGXTaxRemittances)
        Dim rdr As clsDbReader

        lst = New List(Of clsGXTaxRemittances)

        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        While rdr.Read()
            lst.Add(MapToObject(rdr))
        End While

        rdr.Close()

        Return lst

    End Function


    Public Shared Function GetListAll() As List(Of clsGXTaxRemittances)

        Return GetList(String.Empty, String.Empty)

    End Function


    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Generic.Dictionary(Of String, clsGXTaxRemittances)

        Dim dct As Generic.Dictionary(Of String, clsGXTaxRemittances)
        Dim rdr As clsDbReader
        Dim obj As clsGXTaxRemittances

        dct = New Generic.Dictionary(Of String, clsGXTaxRemittances)

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read()
            obj = MapToObject(rdr)
            dct.Add(obj.GetListKey, obj)
        End While

        rdr.Close()

        Return dct

    End Function


    Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXTaxRemittances)

        Return GetDictionary(String.Empty, String.Empty)

    End Function


    Public Shared Function CountAll() As Int32

        Return Count(String.Empty)

    End Function


    ''' <summary>
    ''' An empty key returns Nothing without a query; otherwise the last matching row read is
    ''' returned, or Nothing if there is none.
    ''' </summary>
    Public Shared Function GetByKey(strTaxRemittanceID As String) As clsGXTaxRemittances

        Dim obj As clsGXTaxRemittances 
        obj = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String
        Dim strOrderBy As String
        strWhere = String.Empty
        strOrderBy = String.Empty

        If (strTaxRemittanceID = String.Empty) Then Return Nothing

        rdr = GetDataReader("[TaxRemittanceID] = " & utlData.DbString(strTaxRemittanceID), "")

        While rdr.Read() 
            obj = MapToObject(rdr)
        End While

        rdr.Close()

        Return obj

    End Function


    ''' <summary>
    ''' Has no empty check, so the query runs for any RowID value passed in.
    ''' </summary>
    Public Shared Function GetByRowID(strRowID As String) As clsGXTaxRemittances

        Dim obj As clsGXTaxRemittances 
        obj = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String
        Dim strOrderBy As String
        strWhere = String.Empty
        strOrderBy = String.Empty

        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")

        While rdr.Read() 
            obj = MapToObject(rdr)
        End While

        rdr.Close()

        Return obj

    End Function


    Private Shared Function DeleteByKey(ByVal strTaxRemittanceID As String) As Int32

        Dim sql As String
        sql = "DELETE FROM [TaxRemittances] WHERE "
        sql = sql & "[TaxRemittanceID] = " & utlData.DbString(strTaxRemittanceID)

        Return glbConnections.Connection.Execute(sql)

    End Function


    Public Shared Function Delete(ByRef obj As clsGXTaxRemittances) As Int32

        Return DeleteByKey(obj.TaxRemittanceID)

    End Function


    ''' <summary>
    ''' Loads the matching remittances, deletes each one by TaxRemittanceID and returns the summed
    ''' Execute results.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Int32


        Dim intTotalRowsAffected As Int32

        For Each obj As clsGXTaxRemittances In GetList(strWhere, String.Empty)
            intTotalRowsAffected = intTotalRowsAffected + Delete(obj)
        Next

        Return intTotalRowsAffected

    End Function


    Public Shared Function DeleteAll() As Int32

        Return DeleteWhere(String.Empty)

    End Function

	
	''' <summary>
	''' Counts remittances linked to a transaction, formatting the ID with DbStringFK, the same
	''' helper Insert and Update use for TransactionID.
	''' </summary>
	Public Shared Function CountByTransactionID(strTransactionID As String) As Int32
		
		Return glbConnections.Connection.Count("[TaxRemittances]", "[TransactionID] = " & utlData.DbStringFK(strTransactionID))
		
	End Function

	Public Shared Function GetListByTransactionID(strTransactionID As String) As List(Of clsGXTaxRemittances)

		Return GetList("[TransactionID] = " & utlData.DbStringFK(strTransactionID), String.Empty)

	End Function


	''' <summary>
	''' Throws if two remittances of the transaction share a GetListKey value, because it goes
	''' through GetDictionary.
	''' </summary>
	Public Shared Function GetDictionaryByTransactionID(strTransactionID As String) As Generic.Dictionary(Of String, clsGXTaxRemittances)

		Return GetDictionary("[TransactionID] = " & utlData.DbStringFK(strTransactionID), String.Empty)

	End Function


	''' <summary>
	''' Removes every remittance of a transaction through DeleteWhere, one DELETE per row.
	''' </summary>
	Public Shared Function DeleteByTransactionID(strTransactionID As String) As Int32

		Return DeleteWhere("[TransactionID] = " & utlData.DbStringFK(strTransactionID))

	End Function


	''' <summary>
	''' Filters on the numeric remittance type and orders the newest StartDate first, then the
	''' highest TaxRemittanceNumber within the same start date.
	''' </summary>
	Public Shared Function GetListTaxReturnNos(ByVal intTaxType As Int32) As List(Of clsGXTaxRemittances)
		Return GetList("RemittanceType = " & utlData.DbString(intTaxType), "StartDate DESC, TaxRemittanceNumber DESC")
	End Function


	''' <summary>
	''' Returns the latest StopDate among remittances of the type that lie wholly inside the current
	''' fiscal year: StartDate on or after its begin and StopDate on or before its end.
	''' GetCurrentFiscalYear is called once for each bound.
	''' </summary>
	Public Shared Function GetLastRemitDateCurrentFiscal(intTaxType As mgrGXStatic.genmTaxRemittanceType) As Date

		Dim strSql As String
		strSql = "SELECT MAX([StopDate]) FROM [TaxRemittances] WHERE [RemittanceType] = " & utlData.DbString(intTaxType) & " And [StartDate] >= " & utlData.DbString(mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearBegin) & " And [STOPDATE] <= " & utlData.DbString(mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearEnd)
		Return glbConnections.Connection.GetItemDateTime(strSql)
	End Function

	''' <summary>
	''' Finds the fiscal year that contains the given date and uses its begin as the lower bound,
	''' but uses the given date itself as the upper bound. Passing a mid-year date therefore ignores
	''' remittances that stop after that date.
	''' </summary>
	Public Shared Function GetLastRemitDateByFiscalYearEndDate(intTaxType As mgrGXStatic.genmTaxRemittanceType, dtmFiscalYearEndDate As Date) As Date

		Dim strSql As String
		strSql = "SELECT MAX([StopDate]) FROM [TaxRemittances] WHERE [RemittanceType] = " & utlData.DbString(intTaxType) & " And [StartDate] >= " & utlData.DbString(mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmFiscalYearEndDate).FiscalYearBegin) & " And [STOPDATE] <= " & utlData.DbString(dtmFiscalYearEndDate)
		Return glbConnections.Connection.GetItemDateTime(strSql)
	End Function
	''' <summary>
	''' Returns the highest TaxRemittanceNumber for the type within the current fiscal year, using
	''' the same bounds as GetLastRemitDateCurrentFiscal, read through GetItemInteger.
	''' </summary>
	Public Shared Function GetLastRemitNumberCurrentFiscal(intTaxType As mgrGXStatic.genmTaxRemittanceType) As Integer

		Dim strSql As String
		strSql = "SELECT MAX([TaxRemittanceNumber]) FROM [TaxRemittances] WHERE [RemittanceType] = " & utlData.DbString(intTaxType) & " And [StartDate] >= " & utlData.DbString(mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearBegin) & " And [STOPDATE] <= " & utlData.DbString(mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearEnd)
		Return glbConnections.Connection.GetItemInteger(strSql)
	End Function
	''' <summary>
	''' Returns the latest StopDate for the type across all fiscal years, with no date bounds.
	''' </summary>
	Public Shared Function GetLastRemitDate(intTaxType As mgrGXStatic.genmTaxRemittanceType) As Date

		Dim strSql As String
		strSql = "SELECT MAX([StopDate]) FROM [TaxRemittances] WHERE [RemittanceType] = " & utlData.DbString(intTaxType)
		Return glbConnections.Connection.GetItemDateTime(strSql)

	End Function

    ''' <summary>
    ''' Checks for a remittance with this number and type inside the current fiscal year, whose
    ''' begin and end come from mgrGXFiscalYears. The matching rows are loaded as a full list and
    ''' tested for Count &gt; 0, rather than counted in the database.
    ''' </summary>
    Public Shared Function GetExistsByTaxRemittanceNumberTaxTypeDate(ByVal intTaxRemittanceNumber As Integer, intTaxType As mgrGXStatic.genmTaxRemittanceType, dtmStart As Date, dtmEnd As Date) As Boolean

		Dim objFiscal As clsGXFiscalYears
        objFiscal = mgrGXFiscalYears.GetCurrentFiscalYear

		Return GetList("[TaxRemittanceNumber] = " & utlData.DbString(intTaxRemittanceNumber) & _
            " AND [RemittanceType] = " & utlData.DbString(intTaxType) & _
            " AND [StartDate] >= " & utlData.DbString(objFiscal.FiscalYearBegin) & _
            " AND [StopDate] <= " & utlData.DbString(objFiscal.FiscalYearEnd) _
            , "").Count() > 0

	End Function


End Class
