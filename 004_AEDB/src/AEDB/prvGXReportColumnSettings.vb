Imports System.Data.SqlServerCe

Namespace AEDB
  ''' <summary>
  ''' All members are Shared, and each statement is built as SQL text and run on
  ''' glbConnections.Connection. Rows carry two identifiers: ReportColumnSettingID is the key used
  ''' by Update, GetByKey, Exists and Delete, and RowID is used by GetByRowID.
  ''' </summary>
  Friend Class prvGXReportColumnSettings
    '=================================================================
    'Description: prvGXReportColumnSettings is used to perform all direct 
    '             database access for the clsGXReportColumnSettings class.
    '=================================================================
    'Date:        6/29/2016
    '=================================================================
    'WARNING:     No business logic should be placed in this class.
    '             Business logic should be placed in the associated 
    '             clsGXReportColumnSettings class.
    '=================================================================

    '=================================================================
    'INSERT method
    '=================================================================
    Public Shared Function Insert(ByRef obj As clsGXReportColumnSettings) As Integer
      '*****************************************************************************
      'Purpose:   Insert a RowID and Created GUID
      'Called by: clsGXReportColumnSettings.Save
      '*****************************************************************************

      If obj.RowID = String.Empty Then
        ' RowID and ReportColumnSettingID are separate GUIDs, and each is generated only when
        ' empty. In VB a Nothing string also compares equal to String.Empty, so an unset value
        ' gets a GUID too. Because obj is ByRef, the caller keeps both generated values.
        obj.RowID = glbConnections.Connection.GetGuid
      End If

      If obj.ReportColumnSettingID = String.Empty Then
        ' ReportColumnSettingID must be set before the row is written, since Update, GetByKey and
        ' Delete locate the row by it. A value the caller already set is kept, not replaced.
        obj.ReportColumnSettingID = glbConnections.Connection.GetGuid
      End If

      Dim strSql As String

      'SQL
      '-------------------------------------
      strSql = "INSERT INTO [ReportColumnSettings] ("
      ' The five column names and the five values below are paired by position. Any change has to
      ' be made in both lists, in the SELECT list, and in the MapToObject ordinals.
      strSql &= "[RowID],"
      strSql &= "[ReportColumnSettingID],"
      strSql &= "[ReportType],"
      strSql &= "[ColumnName],"
      strSql &= "[IsVisible]) VALUES ("
      strSql &= utlData.DbString(obj.RowID) & ","
      strSql &= utlData.DbString(obj.ReportColumnSettingID) & ","
      strSql &= utlData.DbString(obj.ReportType) & ","
      strSql &= utlData.DbString(obj.ColumnName) & ","
      strSql &= utlData.DbString(obj.IsVisible) & ");"
      '-------------------------------------

      Dim intRecordsAffected As Integer = glbConnections.Connection.Execute(strSql)

      ' QuickInsert treats any count above 0 as success.
      Return intRecordsAffected
    End Function '=================================================================
    'END OF Insert method
    '=================================================================

    '=================================================================
    'UPDATE Method
    '=================================================================
    Public Shared Function Update(ByRef obj As clsGXReportColumnSettings) As Integer
      '*****************************************************************************
      'Purpose:   Update a record in the ReportColumnSettings table
      'Called By: clsGXReportColumnSettings.Save
      '*****************************************************************************
      Dim strSql As String

      'SQL
      '-------------------------------------
      strSql = "UPDATE [ReportColumnSettings] SET "

      ' Neither RowID nor ReportColumnSettingID appears in the SET list. The key is tested in the
      ' appended WHERE clause, and RowID, once inserted, is never changed here.
      strSql &= "[ReportType] = " & utlData.DbString(obj.ReportType) & ","
      strSql &= "[ColumnName] = " & utlData.DbString(obj.ColumnName) & ","
      strSql &= "[IsVisible] = " & utlData.DbString(obj.IsVisible)
      '-------------------------------------

      strSql &= GetPkWhereClause(obj)

      ' Returns 0 when no row has this ReportColumnSettingID. Nothing is inserted in that case.
      Dim intRecordsAffected As Integer = glbConnections.Connection.Execute(strSql)

      Return intRecordsAffected
    End Function '=================================================================
    'END OF UPDATE method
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
      ' TOP(n) " in its place, with n being intRows as DbString renders it. This depends on the
      ' two-argument overload starting with exactly that text.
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
      ' MapToObject reads these columns by ordinal, 0 to 4, in this exact order.
      strSql &= "[RowID], [ReportColumnSettingID], [ReportType], [ColumnName], [IsVisible] "
      '-------------------------------------

      strSql &= "FROM [ReportColumnSettings]"

      'add a where clause if present
      If Len(strWhere) > 0 Then
        ' Len is 0 for an empty string and for Nothing alike, so both give an unfiltered query.
        strSql &= " WHERE " & strWhere
      End If

      'add a order by clause if present
      If Len(strOrderBy) > 0 Then
        strSql &= " ORDER BY " & strOrderBy
      End If

      Return strSql
    End Function '=================================================================
    'END OF GetSelectString methods
    '=================================================================


    '=================================================================
    'Exists and Count methods
    '=================================================================
    Public Shared Function Exists(ByVal strReportColumnSettingID As String) As Boolean
      '*****************************************************************************
      'Purpose:   Returns true if PK exists in the database
      'Called by: User Interface Code
      '*****************************************************************************
      Dim strWhere As String = String.Empty
      ' Exists tests only the key column, and any count above 0 returns True.
      strWhere = "[ReportColumnSettingID] = " & utlData.DbString(strReportColumnSettingID)

      Return Count(strWhere) > 0
    End Function
    Public Shared Function Count(ByVal strWhere As String) As Integer
      '*****************************************************************************
      'Purpose:   Returns number of records in the ReportColumnSettings table based on the criteria provided
      'Called by: many functions
      '*****************************************************************************
      Return glbConnections.Connection.Count("[ReportColumnSettings]", strWhere)
    End Function '=================================================================
    'END OF Count method
    '=================================================================

    '=================================================================
    'GetPkWhereClause method
    '=================================================================
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXReportColumnSettings) As String
      '*****************************************************************************
      'Purpose:   Return the WHERE string needed to access a PK
      'Called By: prvGXReportColumnSettings.Update 
      '*****************************************************************************
      Dim strWhere As String

      strWhere = " WHERE "
      ' The leading space lets this text be appended straight after the last SET assignment in
      ' Update.
      strWhere &= "[ReportColumnSettingID] = " & utlData.DbString(obj.ReportColumnSettingID)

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
      ' The reader comes back open, and the caller must Close it.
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
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXReportColumnSettings
      '*****************************************************************************
      'Purpose:   Populate a clsGXReportColumnSettings object.
      'Called By: many functions
      '*****************************************************************************
      Dim obj As New clsGXReportColumnSettings
      With obj
        ' The ordinals 0 to 4 must stay in step with the column list in GetSelectString.
        rdr.MapValue(.RowID, 0)
        rdr.MapValue(.ReportColumnSettingID, 1)
        rdr.MapValue(.ReportType, 2)
        rdr.MapValue(.ColumnName, 3)
        rdr.MapValue(.IsVisible, 4)
      End With

      Return obj
    End Function '=================================================================
    'END OF MapToObject method
    '=================================================================

    '=================================================================
    'Quick Insert function
    '=================================================================
    Public Shared Function QuickInsert(ByRef obj As clsGXReportColumnSettings) _
                          As clsGXReportColumnSettings
      '*****************************************************************************
      'Purpose:   Methods to clean up code bloat--does not commit to the db
      '*           if an obj is invalid. Returns obj after insert or Nothing
      'Called by: user interface code
      '*****************************************************************************
      If Not obj.IsValidForInsertUpdateGen Then
        ' Invalid objects are never written. A failed insert also gives Nothing, so callers cannot
        ' tell the two cases apart.
        Return Nothing
      End If
      If Insert(obj) > 0 Then
        ' The same instance is returned, now holding any GUIDs that Insert generated.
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
      'Purpose:   Returns a Hashtable of clsGXReportColumnSettings objects
      'Called by: many functions
      '*****************************************************************************
      Dim ht As New Hashtable
      Dim obj As clsGXReportColumnSettings
      Dim rdr As clsDbReader

      rdr = GetDataReader(strWhere, strOrderBy)
      While rdr.Read()
        obj = MapToObject(rdr)
        ' Hashtable.Add throws ArgumentException on a repeated key, so GetListKey must differ for
        ' every returned row.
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
      'Purpose:   Returns an ArrayList of clsGXReportColumnSettings objects
      'Called by: many functions
      '*****************************************************************************
      Dim alist As New ArrayList
      Dim obj As clsGXReportColumnSettings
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
    As Generic.List(Of clsGXReportColumnSettings)
      '*****************************************************************************
      'Purpose:   Returns a generic list of clsGXReportColumnSettings objects
      'Called by: many functions
      '*****************************************************************************
      Dim list As New Generic.List(Of clsGXReportColumnSettings)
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
    As Generic.List(Of clsGXReportColumnSettings)
      '*****************************************************************************
      'Purpose:   Returns a generic list of clsGXReportColumnSettings objects
      'Called by: many functions
      '*****************************************************************************
      Dim list As New Generic.List(Of clsGXReportColumnSettings)
      Dim rdr As clsDbReader

      rdr = GetDataReader(strWhere, strOrderBy, intRows)
      While rdr.Read()
        list.Add(MapToObject(rdr))
      End While
      rdr.Close()

      Return list
    End Function
    Public Shared Function GetListAll() As Generic.List(Of clsGXReportColumnSettings)
      '*****************************************************************************
      'Purpose:   Returns a generic list of clsGXReportColumnSettings objects with no criteria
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
    As Generic.Dictionary(Of String, clsGXReportColumnSettings)
      '*****************************************************************************
      'Purpose:   Returns a generic dictionary of clsGXReportColumnSettings objects
      'Called by: many functions
      '*****************************************************************************
      Dim dct As New Generic.Dictionary(Of String, clsGXReportColumnSettings)
      Dim obj As clsGXReportColumnSettings
      Dim rdr As clsDbReader

      'executes the query and maps to object
      rdr = GetDataReader(strWhere, strOrderBy)

      'go through the datareader
      '   NOTE: uses the GetListKey method to define the key for the generic dictionary
      '         You must change that method accordingly. In most cases this will be the PK
      While rdr.Read()
        obj = MapToObject(rdr)
        ' Dictionary.Add throws ArgumentException when two rows give the same GetListKey value.
        dct.Add(obj.GetListKey, obj)
      End While
      rdr.Close()

      Return dct
    End Function
    Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXReportColumnSettings)
      '*****************************************************************************
      'Purpose:   Returns a generic dictionary of clsGXReportColumnSettings objects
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
      'Purpose:   Gets a count of all records in the ReportColumnSettings table
      'Called by: many functions
      '*****************************************************************************
      Return Count("")
    End Function '=================================================================
    'END OF CountAll method
    '=================================================================

    '=================================================================
    'GetByKey methods
    '=================================================================
    Public Shared Function GetByKey(ByVal strReportColumnSettingID As String) As clsGXReportColumnSettings
      '*****************************************************************************
      'Purpose:   Returns a clsGXReportColumnSettings object
      'Called by: many functions
      '*****************************************************************************
      Dim obj As clsGXReportColumnSettings = Nothing
      Dim rdr As clsDbReader
      Dim strWhere As String = String.Empty

      ' An empty ID returns Nothing without running a query. A Nothing argument also compares
      ' equal to String.Empty in VB and takes the same path.
      If strReportColumnSettingID = String.Empty Then
        Return Nothing
      End If
      strWhere = "[ReportColumnSettingID] = " & utlData.DbString(strReportColumnSettingID)

      'executes the query and maps to object
      rdr = GetDataReader(strWhere, "")

      'iterate until you get to the one record (there should only be one if PK was specified)
      While rdr.Read()
        ' If several rows matched, the last one read wins. With no match, Nothing is returned.
        obj = MapToObject(rdr)
      End While
      rdr.Close()

      Return obj
    End Function
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXReportColumnSettings
      '*****************************************************************************
      'Purpose:   Returns a clsGXReportColumnSettings object using the 
      '           RowID (supports Merge Replication)
      'Called by: user interface, sync code
      'Note:      Not all tables have RowID's, only tables that support
      '           Merge Replication with the client applications
      '*****************************************************************************
      Dim obj As clsGXReportColumnSettings = Nothing
      Dim rdr As clsDbReader
      Dim strWhere As String = String.Empty

      ' Unlike GetByKey, this method has no check for an empty argument, so any strRowID is sent
      ' as a query. It returns the last matching row, or Nothing.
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
    Private Shared Function DeleteByKey(ByVal strReportColumnSettingID As String) As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXReportColumnSettings object based on the PK
      'Called by: prvGXReportColumnSettings.Delete
      '*****************************************************************************
      Dim strSql As String

      'SQL
      strSql = "DELETE FROM [ReportColumnSettings] WHERE "
      ' Rows are removed by ReportColumnSettingID, not by RowID, so an object found through
      ' GetByRowID is deleted through its setting ID.
      strSql &= "[ReportColumnSettingID] = " & utlData.DbString(strReportColumnSettingID)

      Return glbConnections.Connection.Execute(strSql)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXReportColumnSettings) As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXReportColumnSettings object based on the object
      'Called by: many functions
      '*****************************************************************************
      Return DeleteByKey(obj.ReportColumnSettingID)
    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXReportColumnSettings object based on criteria provided
      'Called by: many functions
      '*****************************************************************************
      Dim intRecordsAffected As Integer
      Dim obj As clsGXReportColumnSettings

      'get the items
      Dim list As Generic.List(Of clsGXReportColumnSettings) = GetList(strWhere, "")

      'iterate and delete these
      For Each obj In list
        ' Rows are listed and their reader closed inside GetList before any DELETE runs. The sum
        ' of single-row deletes is returned, and it is 0 when strWhere matches nothing.
        intRecordsAffected += Delete(obj)
      Next

      Return intRecordsAffected

    End Function
    ''' <summary>
    ''' An empty criteria string matches every row, so every setting for every report type is
    ''' removed, one row at a time.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXReportColumnSettings object based on no criteria
      'Called by: many functions
      '*****************************************************************************
      Return DeleteWhere("")
    End Function '=================================================================
    'END OF DELETE METHODS
    '=================================================================

  End Class '=================================================================
  'END OF prvGXReportColumnSettings CLASS
  '=================================================================
End Namespace
