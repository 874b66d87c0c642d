Imports System.Data.SqlServerCe

Namespace AEDB
  ''' <summary>
  ''' All members are Shared, and each statement is built as SQL text and run on
  ''' glbConnections.Connection. A row is identified by the pair ReportFilter and AccountID. RowID
  ''' is stored for lookup through GetByRowID only, and no method here changes a row once it is
  ''' inserted.
  ''' </summary>
  Friend Class prvGXReportFilterAccounts
    '=================================================================
    'Description: prvGXReportFilterAccounts is used to perform all direct 
    '             database access for the clsGXReportFilterAccounts class.
    '=================================================================
    'Date:        4/3/2018
    '=================================================================
    'WARNING:     No business logic should be placed in this class.
    '             Business logic should be placed in the associated 
    '             clsGXReportFilterAccounts class.
    '=================================================================

    '=================================================================
    'INSERT method
    '=================================================================
    Public Shared Function Insert(ByRef obj As clsGXReportFilterAccounts) As Integer
      '*****************************************************************************
      'Purpose:   Insert a RowID and Created GUID
      'Called by: clsGXReportFilterAccounts.Save
      '*****************************************************************************

      If obj.RowID = String.Empty Then
        ' Only RowID is generated here. ReportFilter and AccountID form the key and must already
        ' be set by the caller.
        obj.RowID = glbConnections.Connection.GetGuid
      End If

      Dim strSql As String

      'SQL
      '-------------------------------------
      strSql = "INSERT INTO [ReportFilterAccounts] ("
      strSql &= "[RowID],"
      strSql &= "[ReportFilter],"
      strSql &= "[AccountID]) VALUES ("
      strSql &= utlData.DbString(obj.RowID) & ","
      strSql &= utlData.DbString(obj.ReportFilter) & ","
      ' AccountID is written through DbStringFK, the same helper the ByAccountID methods use to
      ' find rows. Exists, GetByKey, DeleteByKey and GetPkWhereClause build their AccountID test
      ' with DbString instead.
      strSql &= utlData.DbStringFK(obj.AccountID) & ");"
      '-------------------------------------

      Dim intRecordsAffected As Integer = glbConnections.Connection.Execute(strSql)

      ' QuickInsert treats any count above 0 as a successful insert.
      Return intRecordsAffected
    End Function '=================================================================
    'END OF Insert method
    '=================================================================

    '=================================================================
    'GetSelectString methods
    '=================================================================
    Private Shared Function GetSelectString(ByVal strWhere As String, _
                                            ByVal strOrderBy As String, _
                                            ByVal intRows As Integer) As String
      '*****************************************************************************
      'Purpose:   Returns an SQL "SELECT TOP(...)" string
      'Called by: GetDataReader(strWhere as String, strOrderBy as String, intRows as Integer)
      '*****************************************************************************
      Dim strSql As String

      'build a standard select string and then add the TOP clause
      '   (avoids having to code the select string twice)
      strSql = GetSelectString(strWhere, strOrderBy)
      ' Substring(7) removes the leading "SELECT " (six letters plus a space) and puts "SELECT
      ' TOP(n) " in its place, with n being intRows as DbString renders it. The two-argument
      ' overload must keep starting with exactly that text.
      strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

      Return strSql
    End Function
    Private Shared Function GetSelectString(ByVal strWhere As String, _
                                            ByVal strOrderBy As String) As String
      '*****************************************************************************
      'Purpose:   Returns an SQL "SELECT..." string
      'Called by: many functions
      '*****************************************************************************
      Dim strSql As String

      'SQL
      '-------------------------------------
      strSql = "SELECT "
      ' MapToObject reads these three columns by ordinal, 0 to 2, in this order.
      strSql &= "[RowID], [ReportFilter], [AccountID] "
      '-------------------------------------

      strSql &= "FROM [ReportFilterAccounts]"

      'add a where clause if present
      If Len(strWhere) > 0 Then
        ' Len is 0 for both an empty string and Nothing, so either value returns every row.
        strSql &= " WHERE " & strWhere
      End If

      'add a order by clause if present
      If Len(strOrderBy) > 0 Then
        ' strOrderBy is taken as written. GetAccountNumberListByFilterId relies on this to sort by
        ' AccountID.
        strSql &= " ORDER BY " & strOrderBy
      End If

      Return strSql
    End Function '=================================================================
    'END OF GetSelectString methods
    '=================================================================


    '=================================================================
    'Exists and Count methods
    '=================================================================
    Public Shared Function Exists(ByVal intReportFilter As Integer, _
                                  ByVal strAccountID As String) As Boolean
      '*****************************************************************************
      'Purpose:   Returns true if PK exists in the database
      'Called by: User Interface Code
      '*****************************************************************************
      Dim strWhere As String = String.Empty
      ' Both conditions are needed, because one account can appear under several filters and one
      ' filter can hold many accounts. Neither column alone identifies a row.
      strWhere = "[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND "
      strWhere &= "[AccountID] = " & utlData.DbString(strAccountID)

      Return Count(strWhere) > 0
    End Function
    Public Shared Function Count(ByVal strWhere As String) As Integer
      '*****************************************************************************
      'Purpose:   Returns number of records in the ReportFilterAccounts table based on the criteria provided
      'Called by: many functions
      '*****************************************************************************
      Return glbConnections.Connection.Count("[ReportFilterAccounts]", strWhere)
    End Function '=================================================================
    'END OF Count method
    '=================================================================

    '=================================================================
    'GetPkWhereClause method
    '=================================================================
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXReportFilterAccounts) As String
      '*****************************************************************************
      'Purpose:   Return the WHERE string needed to access a PK
      '*****************************************************************************
      Dim strWhere As String

      strWhere = " WHERE "
      ' The key is the ReportFilter and AccountID pair, joined with AND. The leading space allows
      ' the text to be appended directly after other SQL.
      strWhere &= "[ReportFilter] = " & utlData.DbString(obj.ReportFilter) & " AND "
      strWhere &= "[AccountID] = " & utlData.DbString(obj.AccountID)

      Return strWhere
    End Function '=================================================================
    'END OF GetPkWhereClause method
    '=================================================================

    '=================================================================
    'GetDataReader methods
    '=================================================================
    Public Shared Function GetDataReader(ByVal strWhere As String, _
                                         ByVal strOrderBy As String) As clsDbReader
      '*****************************************************************************
      'Purpose:   Returns a DataReader containing a dynamically built SQL Statement
      'Called by: many functions
      '*****************************************************************************
      Dim strSql As String

      strSql = GetSelectString(strWhere, strOrderBy)
      ' The reader is returned open, and the caller must Close it.
      Return glbConnections.Connection.GetDataReader(strSql)
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, _
                                         ByVal strOrderBy As String, _
                                         ByVal intRows As Integer) As clsDbReader
      '*****************************************************************************
      'Purpose:   Returns a DataReader containing a dynamically built SQL Statement
      'Called by: many functions
      '*****************************************************************************
      Dim strSql As String

      strSql = GetSelectString(strWhere, strOrderBy, intRows)
      ' Without an ORDER BY, the query does not fix which intRows rows are returned.
      Return glbConnections.Connection.GetDataReader(strSql)
    End Function '=================================================================
    'END OF GetDataReader methods
    '=================================================================

    '=================================================================
    'GetDataSet method
    '=================================================================
    Public Shared Function GetDataSet(ByVal strWhere As String, _
                                      ByVal strOrderBy As String) As DataSet
      '*****************************************************************************
      'Purpose:   Returns a DataSet containing a dynamically built SQL Statement
      'Called by: many functions
      '*****************************************************************************
      Dim strSql As String

      strSql = GetSelectString(strWhere, strOrderBy)
      Return glbConnections.Connection.GetDataset(strSql)
    End Function '=================================================================
    'END OF GetDataSet method
    '=================================================================

    '=================================================================
    'MapToObject method
    '=================================================================
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXReportFilterAccounts
      '*****************************************************************************
      'Purpose:   Populate a clsGXReportFilterAccounts object.
      'Called By: many functions
      '*****************************************************************************
      Dim obj As New clsGXReportFilterAccounts
      With obj
        ' The ordinals 0 to 2 must stay in step with the column list in GetSelectString.
        rdr.MapValue(.RowID, 0)
        rdr.MapValue(.ReportFilter, 1)
        rdr.MapValue(.AccountID, 2)
      End With

      Return obj
    End Function '=================================================================
    'END OF MapToObject method
    '=================================================================

    '=================================================================
    'Quick Insert function
    '=================================================================
    Public Shared Function QuickInsert(ByRef obj As clsGXReportFilterAccounts) _
                          As clsGXReportFilterAccounts
      '*****************************************************************************
      'Purpose:   Methods to clean up code bloat--does not commit to the db
      '*           if an obj is invalid. Returns obj after insert or Nothing
      'Called by: user interface code
      '*****************************************************************************
      If Not obj.IsValidForInsertUpdateGen Then
        ' An object that fails IsValidForInsertUpdateGen is never written. A failed insert also
        ' gives Nothing, so the return value cannot tell the two cases apart.
        Return Nothing
      End If
      If Insert(obj) > 0 Then
        ' The same instance is returned, now holding any RowID that Insert generated.
        Return obj
      End If
      Return Nothing
    End Function '=================================================================
    'END OF Quick Insert function
    '=================================================================

    '=================================================================
    'HashTable method
    '=================================================================
    Public Shared Function GetHashTable(ByVal strWhere As String, _
                                        ByVal strOrderBy As String) _
                                       As Hashtable
      '*****************************************************************************
      'Purpose:   Returns a Hashtable of clsGXReportFilterAccounts objects
      'Called by: many functions
      '*****************************************************************************
      Dim ht As New Hashtable
      Dim obj As clsGXReportFilterAccounts
      Dim rdr As clsDbReader

      rdr = GetDataReader(strWhere, strOrderBy)
      While rdr.Read()
        obj = MapToObject(rdr)
        ' Hashtable.Add throws ArgumentException on a repeated key, so GetListKey must be distinct
        ' across the returned rows, including when one account appears under several filters.
        ht.Add(obj.GetListKey(), obj)
      End While
      rdr.Close()

      Return ht
    End Function '=================================================================
    'END OF HashTable method
    '=================================================================

    '=================================================================
    'ArrayList method
    '=================================================================
    Public Shared Function GetArrayList(ByVal strWhere As String, _
                                        ByVal strOrderBy As String) _
                                       As ArrayList
      '*****************************************************************************
      'Purpose:   Returns an ArrayList of clsGXReportFilterAccounts objects
      'Called by: many functions
      '*****************************************************************************
      Dim alist As New ArrayList
      Dim obj As clsGXReportFilterAccounts
      Dim rdr As clsDbReader

      rdr = GetDataReader(strWhere, strOrderBy)
      While rdr.Read()
        obj = MapToObject(rdr)
        alist.Add(obj)
      End While
      rdr.Close()

      Return alist
    End Function '=================================================================
    'END OF ArrayList method
    '=================================================================

    '=================================================================
    'GENERIC LIST and RELATED methods
    '=================================================================
    Public Shared Function GetList(ByVal strWhere As String, _
                                          ByVal strOrderBy As String) _
    As Generic.List(Of clsGXReportFilterAccounts)
      '*****************************************************************************
      'Purpose:   Returns a generic list of clsGXReportFilterAccounts objects
      'Called by: many functions
      '*****************************************************************************
      Dim list As New Generic.List(Of clsGXReportFilterAccounts)
      Dim rdr As clsDbReader

      rdr = GetDataReader(strWhere, strOrderBy)
      While rdr.Read()
        list.Add(MapToObject(rdr))
      End While
      rdr.Close()

      Return list
    End Function
    Public Shared Function GetTopList(ByVal strWhere As String, _
                                      ByVal strOrderBy As String, _
                                      ByVal intRows As Integer) _
    As Generic.List(Of clsGXReportFilterAccounts)
      '*****************************************************************************
      'Purpose:   Returns a generic list of clsGXReportFilterAccounts objects
      'Called by: many functions
      '*****************************************************************************
      Dim list As New Generic.List(Of clsGXReportFilterAccounts)
      Dim rdr As clsDbReader

      rdr = GetDataReader(strWhere, strOrderBy, intRows)
      While rdr.Read()
        list.Add(MapToObject(rdr))
      End While
      rdr.Close()

      Return list
    End Function
    Public Shared Function GetListAll() As Generic.List(Of clsGXReportFilterAccounts)
      '*****************************************************************************
      'Purpose:   Returns a generic list of clsGXReportFilterAccounts objects with no criteria
      'Called by: many functions
      '*****************************************************************************
      Return GetList("", "")
    End Function
    '=================================================================

    '=================================================================
    'GENERIC DICTIONARY and RELATED methods
    '=================================================================
    Public Shared Function GetDictionary(ByVal strWhere As String, _
                                         ByVal strOrderBy As String) _
    As Generic.Dictionary(Of String, clsGXReportFilterAccounts)
      '*****************************************************************************
      'Purpose:   Returns a generic dictionary of clsGXReportFilterAccounts objects
      'Called by: many functions
      '*****************************************************************************
      Dim dct As New Generic.Dictionary(Of String, clsGXReportFilterAccounts)
      Dim obj As clsGXReportFilterAccounts
      Dim rdr As clsDbReader

      'executes the query and maps to object
      rdr = GetDataReader(strWhere, strOrderBy)

      'go through the datareader
      '   NOTE: uses the GetListKey method to define the key for the generic dictionary
      '         You must change that method accordingly. In most cases this will be the PK
      While rdr.Read()
        obj = MapToObject(rdr)
        ' Dictionary.Add throws ArgumentException when two rows give the same GetListKey value, so
        ' the key must tell apart rows that share an AccountID or a ReportFilter.
        dct.Add(obj.GetListKey, obj)
      End While
      rdr.Close()

      Return dct
    End Function
    Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXReportFilterAccounts)
      '*****************************************************************************
      'Purpose:   Returns a generic dictionary of clsGXReportFilterAccounts objects
      '           with no criteria
      'Called by: many functions
      '*****************************************************************************
      Return GetDictionary("", "")
    End Function '=================================================================
    'END OF GENERIC DICTIONARY methods
    '=================================================================

    '=================================================================
    'CountAll method
    '=================================================================
    Public Shared Function CountAll() As Integer
      '*****************************************************************************
      'Purpose:   Gets a count of all records in the ReportFilterAccounts table
      'Called by: many functions
      '*****************************************************************************
      Return Count("")
    End Function '=================================================================
    'END OF CountAll method
    '=================================================================

    '=================================================================
    'GetByKey methods
    '=================================================================
    Public Shared Function GetByKey(ByVal intReportFilter As Integer, _
                                    ByVal strAccountID As String) As clsGXReportFilterAccounts
      '*****************************************************************************
      'Purpose:   Returns a clsGXReportFilterAccounts object
      'Called by: many functions
      '*****************************************************************************
      Dim obj As clsGXReportFilterAccounts = Nothing
      Dim rdr As clsDbReader
      Dim strWhere As String = String.Empty

      ' An empty or Nothing AccountID returns Nothing without a query. ReportFilter has no such
      ' check, so a value of 0 is queried like any other.
      If strAccountID = String.Empty Then
        Return Nothing
      End If
      strWhere = "[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND "
      strWhere &= "[AccountID] = " & utlData.DbString(strAccountID)

      'executes the query and maps to object
      rdr = GetDataReader(strWhere, "")

      'iterate until you get to the one record (there should only be one if PK was specified)
      While rdr.Read()
        ' If several rows share the pair, the last one read is returned. With no match, the result
        ' is Nothing.
        obj = MapToObject(rdr)
      End While
      rdr.Close()

      Return obj
    End Function
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXReportFilterAccounts
      '*****************************************************************************
      'Purpose:   Returns a clsGXReportFilterAccounts object using the 
      '           RowID (supports Merge Replication)
      'Called by: user interface, sync code
      'Note:      Not all tables have RowID's, only tables that support
      '           Merge Replication with the client applications
      '*****************************************************************************
      Dim obj As clsGXReportFilterAccounts = Nothing
      Dim rdr As clsDbReader
      Dim strWhere As String = String.Empty

      ' No check is made for an empty argument here, so any strRowID is sent as a query. The last
      ' matching row, or Nothing, is returned.
      strWhere = "[RowID] = " & utlData.DbString(strRowID)

      rdr = GetDataReader(strWhere, "")
      While rdr.Read()
        obj = MapToObject(rdr)
      End While
      rdr.Close()

      Return obj
    End Function '=================================================================
    'END OF GetByKey methods
    '=================================================================

    '=================================================================
    'DELETE METHODS
    '=================================================================
    Private Shared Function DeleteByKey(ByVal intReportFilter As Integer, _
                                        ByVal strAccountID As String) As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXReportFilterAccounts object based on the PK
      'Called by: prvGXReportFilterAccounts.Delete
      '*****************************************************************************
      Dim strSql As String

      'SQL
      strSql = "DELETE FROM [ReportFilterAccounts] WHERE "
      ' The delete matches the whole pair, so every row sharing that ReportFilter and AccountID
      ' goes in one statement.
      strSql &= "[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND "
      strSql &= "[AccountID] = " & utlData.DbString(strAccountID)

      Return glbConnections.Connection.Execute(strSql)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXReportFilterAccounts) As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXReportFilterAccounts object based on the object
      'Called by: many functions
      '*****************************************************************************
      Return DeleteByKey(obj.ReportFilter, obj.AccountID)
    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXReportFilterAccounts object based on criteria provided
      'Called by: many functions
      '*****************************************************************************
      Dim intRecordsAffected As Integer
      Dim obj As clsGXReportFilterAccounts

      'get the items
      Dim list As Generic.List(Of clsGXReportFilterAccounts) = GetList(strWhere, "")

      'iterate and delete these
      For Each obj In list
        ' The rows are listed and their reader closed inside GetList before the first DELETE. When
        ' two listed rows share a pair, the first Delete removes both, and the later one finds
        ' nothing left to remove.
        intRecordsAffected += Delete(obj)
      Next

      Return intRecordsAffected

    End Function
    ''' <summary>
    ''' An empty criteria string matches every row, so every account is removed from every filter.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXReportFilterAccounts object based on no criteria
      'Called by: many functions
      '*****************************************************************************
      Return DeleteWhere("")
    End Function '=================================================================
    'END OF DELETE METHODS
    '=================================================================

    '=================================================================
    'OTHER METHODS
    '=================================================================

    '*****************************************************************************
    'Purpose:   Returns the count of records in the ReportFilterAccounts table for the AccountID
    'Called by: Many functions
    '*****************************************************************************
    Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
      ' This count covers every filter the account appears under, not just one. It is 0 when the
      ' account is in none.
      Return glbConnections.Connection.Count("[ReportFilterAccounts]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function

    '*****************************************************************************
    'Purpose:   Returns a list of clsGXReportFilterAccounts objects for the AccountID
    'Called by: Many functions
    '*****************************************************************************
    Public Shared Function GetListByAccountID(ByVal strAccountID As String) _
    As Generic.List(Of clsGXReportFilterAccounts)
      ' The rows returned span all filters that hold this account. The list is empty when there
      ' are none.
      Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function

    '*****************************************************************************
    'Purpose:   Returns a dictionary of clsGXReportFilterAccounts objects for the AccountID
    'Called by: Many functions
    '*****************************************************************************
    Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) _
    As Generic.Dictionary(Of String, clsGXReportFilterAccounts)
      ' The rows come from all filters that hold this account, so GetListKey must differ between
      ' them, or Dictionary.Add throws.
      Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function

    '*****************************************************************************
    'Purpose:   Deletes a list of clsGXReportFilterAccounts objects for the AccountID
    'Called by: Many functions
    '*****************************************************************************
    Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
      ' This removes the account from every filter at once, row by row through DeleteWhere. The
      ' return value is the number of rows removed.
      Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function


    '*****************************************************************************
    'Purpose:   Returns the account IDs stored for the given filter id
    'Called by: User interface functions
    '*****************************************************************************
    Public Shared Function GetAccountNumberListByFilterId(ByVal intListId As mgrGXStatic.genmAccountListType) As Generic.List(Of String)
      Dim list As New Generic.List(Of String)
      Dim obj As clsGXReportFilterAccounts
      ' CInt turns the enum value into its underlying number, and the rows are matched on that
      ' number. The result is sorted by AccountID and is empty when the filter holds no accounts.
      For Each obj In GetList("ReportFilter = " & CInt(intListId), "AccountID")
        ' One entry is added per row, so the list has the same length as the number of rows stored
        ' for this filter.
        list.Add(obj.AccountID)
      Next

      Return list
    End Function


    '*****************************************************************************
    'Purpose:   Deletes all accounts for the given filter id
    'Called by: User interface functions
    '*****************************************************************************
    Public Shared Function DeleteByFilter(ByVal intFilterId As mgrGXStatic.genmAccountListType) As Integer

      ' Only rows for this one filter are removed, and lists kept under other filters stay as they
      ' are. The return value is the number of rows deleted, which is 0 when the filter held none.
      Return DeleteWhere("ReportFilter = " & CInt(intFilterId))

    End Function '=================================================================
    'END OF OTHER METHODS
    '=================================================================

  End Class '=================================================================
  'END OF prvGXReportFilterAccounts CLASS
  '=================================================================
End Namespace
