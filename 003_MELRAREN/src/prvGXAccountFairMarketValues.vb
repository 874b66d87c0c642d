''' <summary>
''' Reads and writes rows of the AccountFairMarketValues table by building SQL text and handing it
''' to glbConnections.Connection. Every read goes through GetSelectString, whose fixed column order
''' matches the positions MapToObject reads by number. Each reader-based getter follows the same
''' path: build the SELECT, open a reader, map each row to a clsGXAccountFairMarketValues and close
''' the reader. Updates and deletes find a row by Year, Month and AccountID, while RowID is filled
''' in on insert when it is empty. Multi-row deletes first load the matching rows and then delete
''' each one by that key.
''' </summary>
Friend Class prvGXAccountFairMarketValues

#Region "Public Class Methods"

   Public Shared Function Insert(ByRef obj As clsGXAccountFairMarketValues) As Integer

      'Set RowID
      If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid

      Dim strSQL As String
      strSQL = "INSERT INTO [AccountFairMarketValues] ("
      strSQL &= "[RowID],"
      strSQL &= "[Year],"
      strSQL &= "[Month],"
      strSQL &= "[AccountID],"
      strSQL &= "[Quantity],"
      strSQL &= "[UnitValue]) VALUES ("
      strSQL &= utlData.DbString(obj.RowID) & ","
      strSQL &= utlData.DbString(obj.Year) & ","
      strSQL &= utlData.DbString(obj.Month) & ","
      ' AccountID is formatted with DbStringFK here, while the other values use DbString.
      strSQL &= utlData.DbStringFK(obj.AccountID) & ","
      strSQL &= utlData.DbString(obj.Quantity) & ","
      strSQL &= utlData.DbString(obj.UnitValue) & ");"
 	' The result of Execute is passed back unchanged.
 	Return glbConnections.Connection.Execute(strSQL)

   End Function

   ''' <summary>
   ''' Only Quantity and UnitValue are written. Year, Month and AccountID form the WHERE clause, so
   ''' changing any of them on the object makes the statement target a different row, or none. RowID
   ''' is never updated.
   ''' </summary>
   Public Shared Function Update(ByRef obj As clsGXAccountFairMarketValues) As Integer

      Dim strSQL As String
      strSQL = "UPDATE [AccountFairMarketValues] SET "
      strSQL &= "[Quantity] = " & utlData.DbString(obj.Quantity) & ","
      strSQL &= "[UnitValue] = " & utlData.DbString(obj.UnitValue)
      ' GetPkWhereClause returns text that already starts with " WHERE ", so it is appended
      ' directly after the SET list.
      strSQL &= GetPkWhereClause(obj)

      Return glbConnections.Connection.Execute(strSQL)

   End Function

#End Region
#Region "Public Get Methods"

   ''' <summary>
   ''' Builds the plain SELECT and then inserts a TOP clause into it, so the column list and any
   ''' filter stay defined in one place.
   ''' </summary>
   Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

      Dim strSQL As String
      strSQL = GetSelectString(strWhere, strOrderBy)
      ' Substring(7) drops the leading "SELECT " (seven characters) of the base string. For
      ' example, with intRows = 5 the text "SELECT [RowID], ..." becomes "SELECT TOP(5) [RowID],
      ' ...". This depends on the base string starting with exactly that prefix.
      strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
      Return strSQL

   End Function

   Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

      Dim strSQL As String
      strSQL = "SELECT "
      ' The order of these columns fixes the ordinals 0 to 5 that MapToObject reads.
      strSQL &= "[RowID], [Year], [Month], [AccountID], [Quantity], [UnitValue] "
      strSQL &= "FROM [AccountFairMarketValues]"

      ' An empty filter or sort string leaves out its clause, which is how the "All" methods
      ' select every row in table order.
      If Len(strWhere) > 0 Then strSQL = strSQL & " WHERE " & strWhere
      If Len(strOrderBy) > 0 Then strSQL = strSQL & " ORDER BY " & strOrderBy

      Return strSQL


   End Function

   Public Shared Function Exists(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strAccountID As String) As Boolean

      Dim strSQL As String = String.Empty
      strSQL = "[Year] = " & utlData.DbString(intYear) & " AND "
      strSQL = strSQL & "[Month] = " & utlData.DbString(intMonth) & " AND "
      strSQL = strSQL & "[AccountID] = " & utlData.DbString(strAccountID)


      ' True when at least one row has this year, month and account.
      Return (Count(strSQL) > 0)

   End Function


   Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
		' Requires exactly one match, so both zero rows and duplicate RowIDs give False.
		Return (glbConnections.Connection.Count("[AccountFairMarketValues]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
	End Function

	Public Shared Function ExistsByAccountID(ByVal strAccountID As String) As Boolean
		Return (glbConnections.Connection.Count("[AccountFairMarketValues]", "[AccountID] = " & utlData.DbStringFK(strAccountID)) > 0)
	End Function

	''' <summary>
	''' The where text is passed through unchanged, and an empty string counts every row.
	''' </summary>
	Public Shared Function Count(ByVal strWhere As String) As Integer

        Return (glbConnections.Connection.Count("[AccountFairMarketValues]", strWhere))

    End Function

    ''' <summary>
    ''' Year, Month and AccountID are treated as the key that picks the single row for Update and
    ''' Delete.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXAccountFairMarketValues) As String

      Dim strSQL As String = String.Empty

      strSQL = " WHERE "
      strSQL = strSQL & "[Year] = " & utlData.DbString(obj.Year) & " AND "
      strSQL = strSQL & "[Month] = " & utlData.DbString(obj.Month) & " AND "
      strSQL = strSQL & "[AccountID] = " & utlData.DbString(obj.AccountID)
      Return strSQL


   End Function

   Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

      Dim strSQL As String
      strSQL = GetSelectString(strWhere, strOrderBy)
      Return glbConnections.Connection.GetDataReader(strSQL)


   End Function

   Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

      Dim strSQL As String
      strSQL = GetSelectString(strWhere, strOrderBy, intRows)
      Return glbConnections.Connection.GetDataReader(strSQL)


   End Function

   Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

      Dim strSQL As String
      strSQL = GetSelectString(strWhere, strOrderBy)
      Return glbConnections.Connection.GetDataset(strSQL)

   End Function

   ''' <summary>
   ''' Reads by position rather than by name, so the reader must come from GetSelectString's column
   ''' order.
   ''' </summary>
   Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAccountFairMarketValues

      Dim obj As New clsGXAccountFairMarketValues
      With obj
         rdr.MapValue(.RowID, 0)
         rdr.MapValue(.Year, 1)
         rdr.MapValue(.Month, 2)
         rdr.MapValue(.AccountID, 3)
         rdr.MapValue(.Quantity, 4)
         rdr.MapValue(.UnitValue, 5)

      End With

      Return obj

   End Function

   ''' <summary>
   ''' Hashtable.Add throws if two rows produce the same GetListKey, so the key must be unique
   ''' within the selected rows.
   ''' </summary>
   Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

      Dim ht As New Hashtable
      Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
      Dim obj As clsGXAccountFairMarketValues
      While rdr.Read
         obj = MapToObject(rdr)
         ht.Add(obj.GetListKey, obj)
      End While
      rdr.Close()
      Return ht

   End Function

   Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

      Dim ar As New ArrayList
      Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
      Dim obj As clsGXAccountFairMarketValues
      While rdr.Read
         obj = MapToObject(rdr)
         ar.Add(obj)
      End While
      rdr.Close()
      Return ar

   End Function

   Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXAccountFairMarketValues)

      Dim ar As New List(Of clsGXAccountFairMarketValues)
      Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
      Dim obj As clsGXAccountFairMarketValues
      While rdr.Read
         obj = MapToObject(rdr)
         ar.Add(obj)
      End While
      rdr.Close()
      Return ar

   End Function

   Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXAccountFairMarketValues)

      Dim ar As New List(Of clsGXAccountFairMarketValues)
      Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
      Dim obj As clsGXAccountFairMarketValues
      While rdr.Read
         obj = MapToObject(rdr)
         ar.Add(obj)
      End While
      rdr.Close()
      Return ar

   End Function

   Public Shared Function GetListAll() As List(Of clsGXAccountFairMarketValues)

      Return GetList("", "")

   End Function

   ''' <summary>
   ''' Like GetHashTable, Dictionary.Add throws on a repeated GetListKey.
   ''' </summary>
   Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXAccountFairMarketValues)

      Dim dic As New Dictionary(Of String, clsGXAccountFairMarketValues)
      Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
      Dim obj As clsGXAccountFairMarketValues
      While rdr.Read
         obj = MapToObject(rdr)
         dic.Add(obj.GetListKey, obj)
      End While
      rdr.Close()
      Return dic

   End Function

   Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXAccountFairMarketValues)

      Return GetDictionary("", "")

   End Function

   Public Shared Function CountAll() As Integer

      Return Count("")

   End Function

   ''' <summary>
   ''' An empty AccountID returns Nothing without querying. If several rows match, the loop keeps
   ''' the last one read. If none match, Nothing is returned.
   ''' </summary>
   Public Shared Function GetByKey(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strAccountID As String) As clsGXAccountFairMarketValues

      If strAccountID = String.Empty Then Return Nothing
      Dim strWhere As String = String.Empty
      strWhere = "[Year] = " & utlData.DbString(intYear) & " AND "
      strWhere = strWhere & "[Month] = " & utlData.DbString(intMonth) & " AND "
      strWhere = strWhere & "[AccountID] = " & utlData.DbString(strAccountID)


      Dim rdr As clsDbReader = GetDataReader(strWhere, "")
      Dim obj As clsGXAccountFairMarketValues = Nothing
      While rdr.Read
         obj = MapToObject(rdr)
      End While
      rdr.Close()
      Return obj

   End Function

   ''' <summary>
   ''' Unlike GetByKey, there is no empty check here, so an empty RowID still runs a query. The
   ''' result is Nothing when no row matches.
   ''' </summary>
   Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXAccountFairMarketValues

      Dim strWhere As String = String.Empty
		strWhere = "[RowID] = " & utlData.DbString(strRowID)

		Dim rdr As clsDbReader = GetDataReader(strWhere, "")
		Dim obj As clsGXAccountFairMarketValues = Nothing
		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()
		Return obj

	End Function

	Private Shared Function DeleteByKey(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strAccountID As String) As Integer

      Dim strSQL As String
      strSQL = "DELETE FROM [AccountFairMarketValues] WHERE "
      strSQL = strSQL & "[Year] = " & utlData.DbString(intYear) & " AND "
      strSQL = strSQL & "[Month] = " & utlData.DbString(intMonth) & " AND "
      strSQL = strSQL & "[AccountID] = " & utlData.DbString(strAccountID)


      Return glbConnections.Connection.Execute(strSQL)

   End Function

   Public Shared Function Delete(ByRef obj As clsGXAccountFairMarketValues) As Integer

      Return DeleteByKey(obj.Year, obj.Month, obj.AccountID)

   End Function

   ''' <summary>
   ''' GetList reads and closes its reader before any delete runs. Each row is then removed with its
   ''' own DELETE by key, and the Execute results are added together. For example, three matching
   ''' rows that each return 1 give 3.
   ''' </summary>
   Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

      Dim intCount As Integer
      For Each obj As clsGXAccountFairMarketValues In GetList(strWhere, "")
         intCount = intCount + Delete(obj)
      Next
      Return intCount

   End Function

   Public Shared Function DeleteAll() As Integer

      ' The empty filter selects every row, so this issues one DELETE per row rather than a single
      ' statement.
      Return DeleteWhere("")

   End Function

   Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer

		' Unlike ExistsByAccountID, this returns the number of rows rather than a yes or no
		' answer.
		Return (glbConnections.Connection.Count("[AccountFairMarketValues]", "[AccountID] = " & utlData.DbStringFK(strAccountID)))

	End Function

	Public Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXAccountFairMarketValues)

		Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")

	End Function

	Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXAccountFairMarketValues)

		Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")

	End Function

	Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer

		' Runs through DeleteWhere, so the account's rows are loaded first and then removed one by
		' one.
		Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))

	End Function

	Public Shared Function GetListAllSortMostRecent() As List(Of clsGXAccountFairMarketValues)

		' Sorting by account and then by descending year and month puts each account's most recent
		' value first within its group.
		Return GetList("", "[AccountID], [Year] DESC, [Month] DESC")

	End Function

	Public Shared Function GetListByYear(ByVal intYear As Integer) As List(Of clsGXAccountFairMarketValues)

		' No sort order is given, so rows come back in whatever order the database returns them.
		Return GetList("[Year] = " & utlData.DbString(intYear), String.Empty)

	End Function

#End Region

End Class
