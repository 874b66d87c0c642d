' Maps rows of the T4Settings table to clsGXT4Settings objects and back by building SQL text and
' running it through glbConnections.Connection. Each value is quoted with utlData.DbString. Reads
' build a SELECT with GetSelectString, open a clsDbReader and turn each row into an object with
' MapToObject, whose column positions must match the SELECT list. Writes and deletes find a row by
' T4SettingID. DeleteWhere reads the matching rows first and then deletes them one at a time.
Namespace AEDB
Friend Class prvGXT4Settings


  Public Shared Function Insert(ByRef obj As clsGXT4Settings) As Integer

    ' Blank keys get new GUIDs from the connection before the SQL is built. They are set on the
    ' passed object, so after the call the caller holds the IDs that were stored.
    If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
    If obj.T4SettingID = String.Empty Then obj.T4SettingID = glbConnections.Connection.GetGuid

    ' The column list and the VALUES list must stay in the same order, because values are matched
    ' to columns by position. Every value, including the IDs, passes through utlData.DbString.
    Dim strSql As String
    strSql = "INSERT INTO [T4Settings] ("

    strSql &= "[RowID],"
    strSql &= "[T4SettingID],"
    strSql &= "[SubmissionReferenceID],"
    strSql &= "[TransmitterNumber],"
    strSql &= "[LanguageOfCommunication],"
    strSql &= "[ContactName],"
    strSql &= "[ContactAreaCode],"
    strSql &= "[ContactTelephoneNumber],"
    strSql &= "[ContactExtensionNumber],"
    strSql &= "[ContactEmailAddress],"
    strSql &= "[Proprietor1SIN],"
    strSql &= "[Proprietor2SIN],"
    strSql &= "[AccountNumber]) VALUES ("
    strSql &= utlData.DbString(obj.RowID) & ","
    strSql &= utlData.DbString(obj.T4SettingID) & ","
    strSql &= utlData.DbString(obj.SubmissionReferenceID) & ","
    strSql &= utlData.DbString(obj.TransmitterNumber) & ","
    strSql &= utlData.DbString(obj.LanguageOfCommunication) & ","
    strSql &= utlData.DbString(obj.ContactName) & ","
    strSql &= utlData.DbString(obj.ContactAreaCode) & ","
    strSql &= utlData.DbString(obj.ContactTelephoneNumber) & ","
    strSql &= utlData.DbString(obj.ContactExtensionNumber) & ","
    strSql &= utlData.DbString(obj.ContactEmailAddress) & ","
    strSql &= utlData.DbString(obj.Proprietor1SIN) & ","
    strSql &= utlData.DbString(obj.Proprietor2SIN) & ","
    strSql &= utlData.DbString(obj.AccountNumber) & ");"
    ' The result of Execute is returned unchanged, and QuickInsert treats any value above zero as
    ' success.
    Dim res As Integer = glbConnections.Connection.Execute(strSql)
    Return res
  End Function


  Public Shared Function Update(ByRef obj As clsGXT4Settings) As Integer
    ' RowID and T4SettingID are never rewritten here. The row is found by T4SettingID through
    ' GetPkWhereClause, so changing that property on the object points the update at a different
    ' row.
    Dim strSql As String = "UPDATE [T4Settings] SET "
    strSql &= "[SubmissionReferenceID] = " & utlData.DbString(obj.SubmissionReferenceID) & ","
    strSql &= "[TransmitterNumber] = " & utlData.DbString(obj.TransmitterNumber) & ","
    strSql &= "[LanguageOfCommunication] = " & utlData.DbString(obj.LanguageOfCommunication) & ","
    strSql &= "[ContactName] = " & utlData.DbString(obj.ContactName) & ","
    strSql &= "[ContactAreaCode] = " & utlData.DbString(obj.ContactAreaCode) & ","
    strSql &= "[ContactTelephoneNumber] = " & utlData.DbString(obj.ContactTelephoneNumber) & ","
    strSql &= "[ContactExtensionNumber] = " & utlData.DbString(obj.ContactExtensionNumber) & ","
    strSql &= "[ContactEmailAddress] = " & utlData.DbString(obj.ContactEmailAddress) & ","
    strSql &= "[Proprietor1SIN] = " & utlData.DbString(obj.Proprietor1SIN) & ","
    strSql &= "[Proprietor2SIN] = " & utlData.DbString(obj.Proprietor2SIN) & ","
    strSql &= "[AccountNumber] = " & utlData.DbString(obj.AccountNumber)
    ' GetPkWhereClause starts with a space, so no separator is needed after the last SET item.
    strSql &= GetPkWhereClause(obj)
    Dim res As Integer = glbConnections.Connection.Execute(strSql)
    Return res
  End Function


  ''' <summary>
  ''' This overload builds the full query first and then swaps its leading "SELECT " for a TOP
  ''' clause. With intRows = 5 the result is "SELECT TOP(" plus DbString(5) plus ") [RowID], ...".
  ''' The WHERE and ORDER BY parts are kept.
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
    'prepare the select query with selected fields
    Dim strSql As String = GetSelectString(strWhere, strOrderBy)

    'add the quantifier (MySQL/Sqlite uses a "LIMIT" clause)
    strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

    Return strSql
  End Function


  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
    'prepare the select query with selected fields
    Dim strSql As String = "SELECT "

    ' The column order here sets the ordinals 0 to 12 that MapToObject reads. Adding, removing or
    ' reordering a column needs the same change there.
    strSql &= "[RowID], [T4SettingID], [SubmissionReferenceID], [TransmitterNumber], [LanguageOfCommunication], [ContactName], [ContactAreaCode], [ContactTelephoneNumber], [ContactExtensionNumber], [ContactEmailAddress], [Proprietor1SIN], [Proprietor2SIN], [AccountNumber] "

    strSql &= "FROM [T4Settings]"

    'add the where clause
    If Len(strWhere) > 0 Then
      ' strWhere is used as raw SQL without quoting. An empty string adds no WHERE clause, so
      ' every row is selected.
      strSql &= " WHERE " & strWhere
    End If

    'add the order
    If Len(strOrderBy) > 0 Then
      strSql &= " ORDER BY " & strOrderBy
    End If

    Return strSql
  End Function


  Public Shared Function Exists(ByVal strT4SettingID As String) As Boolean
    Dim strWhere As String = String.Empty
    ' The key is quoted the same way as in GetByKey and DeleteByKey, so all three match the same
    ' row.
    strWhere = "[T4SettingID] = " & utlData.DbString(strT4SettingID)
    Return (Count(strWhere) > 0)
  End Function


  Public Shared Function Count(ByVal strWhere As String) As Integer
    ' Table name and filter go to the connection's Count helper, and an empty filter counts every
    ' row.
    Return glbConnections.Connection.Count("[T4Settings]", strWhere)
  End Function


  Private Shared Function GetPkWhereClause(ByRef obj As clsGXT4Settings) As String
    Dim strWhere As String = " WHERE "
    strWhere &= "[T4SettingID] = " & utlData.DbString(obj.T4SettingID)
    Return strWhere
  End Function


  ''' <summary>
  ''' This returns an open reader, so the caller must close it, as the list builders below do after
  ''' their read loops.
  ''' </summary>
  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
    'prepare the sql string
    Dim strSql As String = GetSelectString(strWhere, strOrderBy)

    'get the data
    Return glbConnections.Connection.GetDataReader(strSql)
  End Function


  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
    'prepare the sql string
    Dim strSql As String = GetSelectString(strWhere, strOrderBy, intRows)

    'get the data
    Return glbConnections.Connection.GetDataReader(strSql)
  End Function


  Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
    'prepare the sql string
    Dim strSql As String = GetSelectString(strWhere, strOrderBy)

    'get the data
    Return glbConnections.Connection.GetDataset(strSql)
  End Function


  ''' <summary>
  ''' Reads each column by position, following the SELECT list in GetSelectString. The object starts
  ''' new, so anything the reader does not map keeps the default from clsGXT4Settings.
  ''' </summary>
  Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXT4Settings
    Dim obj As New clsGXT4Settings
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
    rdr.MapValue(obj.AccountNumber, 12)
    Return obj
  End Function


  Public Shared Function QuickInsert(ByRef obj As clsGXT4Settings) As clsGXT4Settings
    ' An object that fails IsValidForInsertUpdateGen is never sent to the database. Both a
    ' rejected object and an insert that affects no rows give Nothing.
    If Not obj.IsValidForInsertUpdateGen Then Return Nothing
    If Insert(obj) > 0 Then Return obj
    Return Nothing
  End Function


  Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
    Dim list As New Hashtable
    Dim obj As clsGXT4Settings
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read()
      obj = MapToObject(rdr)
      ' Hashtable.Add throws if two rows give the same GetListKey, so the key must be unique among
      ' the selected rows.
      list.Add(obj.GetListKey, obj)
    Loop
    rdr.Close()
    Return list
  End Function


  Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
    Dim list As New ArrayList
    Dim obj As clsGXT4Settings
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read()
      obj = MapToObject(rdr)
      list.Add(obj)
    Loop
    rdr.Close()
    Return list
  End Function


  Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXT4Settings)
    Dim list As New List(Of clsGXT4Settings)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read()
      ' The list keeps the reader's row order, which comes from strOrderBy or is left to the
      ' database if strOrderBy is empty.
      list.Add(MapToObject(rdr))
    Loop
    rdr.Close()
    Return list
  End Function


  Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXT4Settings)
    Dim list As New List(Of clsGXT4Settings)
    ' Goes through the TOP overload, so at most intRows rows are returned.
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
    Do While rdr.Read()
      list.Add(MapToObject(rdr))
    Loop
    rdr.Close()
    Return list
  End Function


  Public Shared Function GetListAll() As List(Of clsGXT4Settings)
    ' Empty filter and ordering give all rows in no set order.
    Return GetList("", "")
  End Function


  Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXT4Settings)
    Dim list As New Dictionary(Of String, clsGXT4Settings)
    Dim obj As clsGXT4Settings
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read()
      obj = MapToObject(rdr)
      ' Dictionary.Add throws on a duplicate GetListKey, just as the Hashtable version does.
      list.Add(obj.GetListKey, obj)
    Loop
    rdr.Close()
    Return list
  End Function


  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXT4Settings)
    Return GetDictionary("", "")
  End Function


  Public Shared Function CountAll() As Integer
    Return Count("")
  End Function


  Public Shared Function GetByKey(ByVal strT4SettingID As String) As clsGXT4Settings
    Dim obj As clsGXT4Settings = Nothing
    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty
    ' A blank key returns Nothing without running a query.
    If (strT4SettingID = String.Empty) Then Return Nothing
    strWhere = "[T4SettingID] = " & utlData.DbString(strT4SettingID)
    rdr = GetDataReader(strWhere, "")
    ' If more than one row matches, each one overwrites obj and the last row read is returned. If
    ' none matches, the result is Nothing.
    While (rdr.Read())
      obj = MapToObject(rdr)
    End While
    rdr.Close()
    Return obj
  End Function


  Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXT4Settings
    Dim obj As clsGXT4Settings = Nothing
    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty
    ' Unlike GetByKey, there is no blank check, so an empty RowID is still used in a query.
    strWhere = "[RowID] = " & utlData.DbString(strRowID)
    rdr = GetDataReader(strWhere, "")
    Do While rdr.Read
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function


  Private Shared Function DeleteByKey(ByVal strT4SettingID As String) As Integer
    Dim strSql As String = "DELETE FROM [T4Settings] WHERE "
    ' Only this statement removes rows. Delete and DeleteWhere both come here one key at a time.
    strSql &= "[T4SettingID] = " & utlData.DbString(strT4SettingID)
    Dim res As Integer = glbConnections.Connection.Execute(strSql)
    Return res
  End Function


  Public Shared Function Delete(ByRef obj As clsGXT4Settings) As Integer
    ' Only T4SettingID is used, so the other properties of obj have no effect on which row is
    ' deleted.
    Dim res As Integer = DeleteByKey(obj.T4SettingID)
    Return res
  End Function


  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    Dim res As Integer
    Dim obj As clsGXT4Settings
    ' GetList reads every match and closes its reader before any delete runs. The count adds up
    ' each single-row result, starting from 0 when nothing matches.
    For Each obj In GetList(strWhere, "")
      res += Delete(obj)
    Next
    Return res
  End Function


  Public Shared Function DeleteAll() As Integer
    ' An empty filter makes DeleteWhere load and delete every row in the table, one at a time.
    Return DeleteWhere("")
  End Function


End Class
End Namespace
