Imports System.Data.SqlServerCe

Namespace AEDB
  ''' <summary>
  ''' All members are Shared, so this class keeps no state between calls. Every statement is built
  ''' as SQL text and run on glbConnections.Connection. The strWhere and strOrderBy parameters used
  ''' throughout are raw SQL fragments and are appended exactly as the caller passes them.
  ''' </summary>
  Friend Class prvGXRepairLog
    '=================================================================
    'Description: prvGXRepairLog is used to perform all direct 
    '             database access for the clsGXRepairLog class.
    '=================================================================
    'Date:        3/4/2015
    '=================================================================
    'WARNING:     No business logic should be placed in this class.
    '             Business logic should be placed in the associated 
    '             clsGXRepairLog class.
    '=================================================================

    '=================================================================
    'INSERT method
    '=================================================================
    Public Shared Function Insert(ByRef obj As clsGXRepairLog) As Integer
      '*****************************************************************************
      'Purpose:   Insert a Repair Log entry
      'Called by: clsGXRepairLog.Save
      '*****************************************************************************
      If obj.TrackingNumber = Nothing Then
        ' A TrackingNumber equal to Nothing, the default value of its type, is taken to mean no
        ' number has been assigned yet, so one is drawn from GetSequence before the INSERT text is
        ' built. Because obj is passed ByRef, the caller holds the new number afterwards, and
        ' later Update, GetByKey and Delete calls find the row by it.
        obj.TrackingNumber = glbConnections.Connection.GetSequence("[RepairLog]", "[TrackingNumber]")
      End If

      Dim strSql As String

      'SQL
      '-------------------------------------
      strSql = "INSERT INTO [RepairLog] ("
      ' The four column names here and the four values below are paired by position. Adding,
      ' removing or reordering a column means changing both lists, and also the SELECT list in
      ' GetSelectString and the ordinals in MapToObject.
      strSql &= "[TrackingNumber],"
      strSql &= "[RepairedBy],"
      strSql &= "[RepairedDate],"
      strSql &= "[Notes]) VALUES ("
      strSql &= utlData.DbString(obj.TrackingNumber) & ","
      strSql &= utlData.DbString(obj.RepairedBy) & ","
      strSql &= utlData.DbString(obj.RepairedDate) & ","
      strSql &= utlData.DbString(obj.Notes) & ");"
      '-------------------------------------

      Dim intRecordsAffected As Integer = glbConnections.Connection.Execute(strSql)

      ' The count of affected rows is passed back as Execute reports it. QuickInsert treats any
      ' value above 0 as a successful insert.
      Return intRecordsAffected
    End Function '=================================================================
    'END OF Insert method
    '=================================================================

    '=================================================================
    'UPDATE Method
    '=================================================================
    Public Shared Function Update(ByRef obj As clsGXRepairLog) As Integer
      '*****************************************************************************
      'Purpose:   Update a record in the RepairLog table
      'Called By: clsGXRepairLog.Save
      '*****************************************************************************
      Dim strSql As String

      'SQL
      '-------------------------------------
      strSql = "UPDATE [RepairLog] SET "

      ' TrackingNumber is not in the SET list because it is the key tested in the WHERE clause
      ' appended below, so Update never changes a row's tracking number.
      strSql &= "[RepairedBy] = " & utlData.DbString(obj.RepairedBy) & ","
      strSql &= "[RepairedDate] = " & utlData.DbString(obj.RepairedDate) & ","
      strSql &= "[Notes] = " & utlData.DbString(obj.Notes)
      '-------------------------------------

      strSql &= GetPkWhereClause(obj)

      ' When no row has this TrackingNumber, nothing is changed and 0 is returned. No insert is
      ' attempted in that case, so the caller must decide between Insert and Update.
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
      ' Substring(7) drops the leading "SELECT " (six letters plus a space) so the TOP clause can
      ' take its place. For example, "SELECT [TrackingNumber], ..." becomes "SELECT TOP(n)
      ' [TrackingNumber], ...", with n being intRows as DbString renders it. This holds only while
      ' the two-argument overload begins with exactly "SELECT ".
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
      ' This column order is the ordinal order MapToObject reads, 0 to 3. Changing one without the
      ' other puts values into the wrong properties.
      strSql &= "[TrackingNumber], [RepairedBy], [RepairedDate], [Notes] "
      '-------------------------------------

      strSql &= "FROM [RepairLog]"

      'add a where clause if present
      If Len(strWhere) > 0 Then
        ' Len returns 0 for both an empty string and Nothing, so either value leaves the query
        ' unfiltered. The "All" methods rely on this to fetch every row.
        strSql &= " WHERE " & strWhere
      End If

      'add a order by clause if present
      If Len(strOrderBy) > 0 Then
        ' strOrderBy is added as written, so it can hold several comma-separated columns with ASC
        ' or DESC.
        strSql &= " ORDER BY " & strOrderBy
      End If

      Return strSql
    End Function '=================================================================
    'END OF GetSelectString methods
    '=================================================================

    '=================================================================
    'Exists and Count methods
    '=================================================================
    Public Shared Function Exists(ByVal intTrackingNumber As Integer) As Boolean
      '*****************************************************************************
      'Purpose:   Returns true if PK exists in the database
      'Called by: User Interface Code
      '*****************************************************************************
      Dim strWhere As String = String.Empty
      ' Exists only counts and maps nothing. A count above 0 is enough because TrackingNumber is
      ' the key.
      strWhere = "[TrackingNumber] = " & utlData.DbString(intTrackingNumber)

      Return Count(strWhere) > 0
    End Function
    Public Shared Function Count(ByVal strWhere As String) As Integer
      '*****************************************************************************
      'Purpose:   Returns number of records in the RepairLog table based on the criteria provided
      'Called by: many functions
      '*****************************************************************************
      Return glbConnections.Connection.Count("[RepairLog]", strWhere)
    End Function '=================================================================
    'END OF Count method
    '=================================================================

    '=================================================================
    'GetPkWhereClause method
    '=================================================================
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXRepairLog) As String
      '*****************************************************************************
      'Purpose:   Return the WHERE string needed to access a PK
      'Called By: prvGXRepairLog.Update 
      '*****************************************************************************
      Dim strWhere As String

      ' The leading space lets this text be appended directly after the last SET assignment in
      ' Update without a separator.
      strWhere = " WHERE "
      strWhere &= "[TrackingNumber] = " & utlData.DbString(obj.TrackingNumber)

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
      'Called by: Many Functions
      '*****************************************************************************
      Dim strSql As String

      strSql = GetSelectString(strWhere, strOrderBy)
      ' The reader is returned open. The caller owns it and must call Close, as the list, table
      ' and dictionary methods below do after their read loops.
      Return glbConnections.Connection.GetDataReader(strSql)
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, _
                                         ByVal strOrderBy As String, _
                                         ByVal intRows As Integer) As clsDbReader
      '*****************************************************************************
      'Purpose:   Returns a DataReader containing a dynamically built SQL Statement
      'Called by: Many Functions
      '*****************************************************************************
      Dim strSql As String

      strSql = GetSelectString(strWhere, strOrderBy, intRows)
      ' intRows limits how many rows come back. Without an ORDER BY, the query does not fix which
      ' rows are kept.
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
      'Called by: Many Functions
      '*****************************************************************************
      Dim strSql As String

      strSql = GetSelectString(strWhere, strOrderBy)
      ' A DataSet holds its rows after the call returns, so, unlike the reader methods, there is
      ' nothing for the caller to close.
      Return glbConnections.Connection.GetDataset(strSql)
    End Function '=================================================================
    'END OF GetDataSet method
    '=================================================================

    '=================================================================
    'MapToObject method
    '=================================================================
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXRepairLog
      '*****************************************************************************
      'Purpose:   Populate a clsGXRepairLog object.
      'Called By: Many functions
      '*****************************************************************************
      Dim obj As New clsGXRepairLog
      With obj
        ' The ordinals 0 to 3 must match the column order in GetSelectString.
        rdr.MapValue(.TrackingNumber, 0)
        rdr.MapValue(.RepairedBy, 1)
        rdr.MapValue(.RepairedDate, 2)
        rdr.MapValue(.Notes, 3)
      End With

      Return obj
    End Function '=================================================================
    'END OF MapToObject method
    '=================================================================

    '=================================================================
    'Quick Insert function
    '=================================================================
    Public Shared Function QuickInsert(ByRef obj As clsGXRepairLog) _
                          As clsGXRepairLog
      '*****************************************************************************
      'Purpose:   Methods to clean up code bloat--does not commit to the db
      '*           if an obj is invalid. Returns obj after insert or Nothing
      'Called by: Code
      '*****************************************************************************
      If Not obj.IsValidForInsertUpdateGen Then
        ' An object that fails IsValidForInsertUpdateGen is never written, and the caller gets
        ' Nothing. An insert that affects no rows also returns Nothing, so the return value cannot
        ' tell the two cases apart.
        Return Nothing
      End If
      If Insert(obj) > 0 Then
        ' The same instance is returned, now holding any TrackingNumber that Insert assigned.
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
      'Purpose:   Returns a Hashtable of clsGXRepairLog objects
      'Called by: Many functions
      '*****************************************************************************
      Dim ht As New Hashtable
      Dim obj As clsGXRepairLog
      Dim rdr As clsDbReader

      rdr = GetDataReader(strWhere, strOrderBy)
      While rdr.Read()
        obj = MapToObject(rdr)
        ' Hashtable.Add throws ArgumentException for a key it already holds, so GetListKey must
        ' give a distinct key for every row the query returns.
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
      'Purpose:   Returns an ArrayList of clsGXRepairLog objects
      'Called by: Many functions
      '*****************************************************************************
      Dim alist As New ArrayList
      Dim obj As clsGXRepairLog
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
    As Generic.List(Of clsGXRepairLog)
      '*****************************************************************************
      'Purpose:   Returns a generic list of clsGXRepairLog objects
      'Called by: Many functions
      '*****************************************************************************
      Dim list As New Generic.List(Of clsGXRepairLog)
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
    As Generic.List(Of clsGXRepairLog)
      '*****************************************************************************
      'Purpose:   Returns a generic list of clsGXRepairLog objects
      'Called by: Many functions
      '*****************************************************************************
      Dim list As New Generic.List(Of clsGXRepairLog)
      Dim rdr As clsDbReader

      rdr = GetDataReader(strWhere, strOrderBy, intRows)
      While rdr.Read()
        list.Add(MapToObject(rdr))
      End While
      rdr.Close()

      Return list
    End Function
    Public Shared Function GetListAll() As Generic.List(Of clsGXRepairLog)
      '*****************************************************************************
      'Purpose:   Returns a generic list of clsGXRepairLog objects with no criteria
      'Called by: Many functions
      '*****************************************************************************
      Return GetList("", "")
    End Function
    '=================================================================

    '=================================================================
    'GENERIC DICTIONARY and RELATED methods
    '=================================================================
    Public Shared Function GetDictionary(ByVal strWhere As String, _
                                         ByVal strOrderBy As String) _
    As Generic.Dictionary(Of String, clsGXRepairLog)
      '*****************************************************************************
      'Purpose:   Returns a generic dictionary of clsGXRepairLog objects
      'Called by: Many functions
      '*****************************************************************************
      Dim dct As New Generic.Dictionary(Of String, clsGXRepairLog)
      Dim obj As clsGXRepairLog
      Dim rdr As clsDbReader

      'executes the query and maps to object
      rdr = GetDataReader(strWhere, strOrderBy)

      'go through the datareader
      '   NOTE: uses the GetListKey method to define the key for the generic dictionary
      '         You must change that method accordingly. In most cases this will be the PK
      While rdr.Read()
        obj = MapToObject(rdr)
        ' As in GetHashTable, Dictionary.Add throws ArgumentException when two rows produce the
        ' same GetListKey value, so the keys must be unique across the result.
        dct.Add(obj.GetListKey, obj)
      End While
      rdr.Close()

      Return dct
    End Function
    Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXRepairLog)
      '*****************************************************************************
      'Purpose:   Returns a generic dictionary of clsGXRepairLog objects
      '           with no criteria
      'Called by: Many functions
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
      'Purpose:   Gets a count of all records in the RepairLog table
      'Called by: Many functions
      '*****************************************************************************
      Return Count("")
    End Function '=================================================================
    'END OF CountAll method
    '=================================================================

    '=================================================================
    'GetByKey methods
    '=================================================================
    Public Shared Function GetByKey(ByVal intTrackingNumber As Integer) As clsGXRepairLog
      '*****************************************************************************
      'Purpose:   Returns a clsGXRepairLog object
      'Called by: Many functions
      '*****************************************************************************
      Dim obj As clsGXRepairLog = Nothing
      Dim rdr As clsDbReader
      Dim strWhere As String = String.Empty

      strWhere = "[TrackingNumber] = " & utlData.DbString(intTrackingNumber)

      'executes the query and maps to object
      rdr = GetDataReader(strWhere, "")

      'iterate until you get to the one record (there should only be one if PK was specified)
      While rdr.Read()
        ' Each pass overwrites obj, so if more than one row matched, the last row read is
        ' returned. With no match, obj stays Nothing and Nothing is returned.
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
    Private Shared Function DeleteByKey(ByVal intTrackingNumber As Integer) As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXRepairLog object based on the PK
      'Called by: prvGXRepairLog.Delete
      '*****************************************************************************
      Dim strSql As String

      strSql = "DELETE FROM [RepairLog] WHERE "
      strSql &= "[TrackingNumber] = " & utlData.DbString(intTrackingNumber)

      ' Returns the number of rows removed, which is 0 when no row has this TrackingNumber.
      Return glbConnections.Connection.Execute(strSql)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXRepairLog) As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXRepairLog object based on the object
      'Called by: Many functions
      '*****************************************************************************
      Return DeleteByKey(obj.TrackingNumber)
    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXRepairLog object based on criteria provided
      'Called by: Many functions
      '*****************************************************************************
      Dim intRecordsAffected As Integer
      Dim obj As clsGXRepairLog

      'get the items
      Dim list As Generic.List(Of clsGXRepairLog) = GetList(strWhere, "")

      'iterate and delete these
      For Each obj In list
        ' GetList reads every row and closes its reader before the first DELETE runs, so no reader
        ' is open while rows are removed. The total is the sum of the single-row deletes, which is
        ' 0 when strWhere matches nothing.
        intRecordsAffected += Delete(obj)
      Next

      Return intRecordsAffected

    End Function
    ''' <summary>
    ''' An empty criteria string selects every row, so this empties the table one row at a time
    ''' rather than with a single statement.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer
      '*****************************************************************************
      'Purpose:   Deletes a clsGXRepairLog object based on no criteria
      'Called by: Many functions
      '*****************************************************************************
      Return DeleteWhere("")
    End Function '=================================================================
    'END OF DELETE METHODS
    '=================================================================

    '=================================================================
    'OTHER METHODS
    '=================================================================
    Public Shared Function GetLastRepairedDate() As Date
      '*****************************************************************************
      'Purpose:   Get the most recent repair date
      'Called by: Many functions
      '*****************************************************************************

      Return glbConnections.Connection.GetItemDateTime("SELECT MAX([RepairedDate]) FROM [RepairLog]")

    End Function '=================================================================
    'END OF OTHER METHODS
    '=================================================================

  End Class '=================================================================
  'END OF prvGXRepairLog CLASS
  '=================================================================
End Namespace
