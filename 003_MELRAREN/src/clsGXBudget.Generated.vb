' Maps clsGXBudget objects to rows of the Budget table, each tied to a fiscal year and an account
' and carrying twelve month columns plus BudgetType, Yearly and Notes. SQL is assembled as text
' and run through the shared Connection object. GetSelectString fixes the column order that
' MapToObject reads back by ordinal, and every loader feeds its rows through that pair. Update and
' single deletes are keyed on BudgetID, with counts, lists and bulk deletes by FiscalYearID, by
' AccountID, and a lookup by the two together. The keyed dictionary and hashtable loaders close
' their reader in a Finally block, so a duplicate key still releases it before the exception
' leaves.
Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data

Friend Class prvGXBudget

  ''' <summary>
  ''' Gives an empty RowID or BudgetID a new GUID first. Because obj is a reference, the caller sees
  ''' the generated keys and can later update or delete by that BudgetID.
  ''' </summary>
  Public Shared Function Insert(ByRef obj As clsGXBudget) As Integer

    If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid()
    If obj.BudgetID = String.Empty Then obj.BudgetID = Connection.GetGuid()

    Dim strSql As String

    strSql = "INSERT INTO [Budget] ("
    strSql = strSql & "[RowID],"
    strSql = strSql & "[BudgetID],"
    strSql = strSql & "[FiscalYearID],"
    strSql = strSql & "[AccountID],"
    strSql = strSql & "[Jan],"
    strSql = strSql & "[Feb],"
    strSql = strSql & "[Mar],"
    strSql = strSql & "[Apr],"
    strSql = strSql & "[May],"
    strSql = strSql & "[Jun],"
    strSql = strSql & "[Jul],"
    strSql = strSql & "[Aug],"
    strSql = strSql & "[Sep],"
    strSql = strSql & "[Oct],"
    strSql = strSql & "[Nov],"
    strSql = strSql & "[Dec],"
    ' The column list and the VALUES list below must keep the same order: January through
    ' December, then BudgetType, Yearly and Notes. GetSelectString, Update and MapToObject follow
    ' that order too.
    strSql = strSql & "[BudgetType],"
    strSql = strSql & "[Yearly],"
    strSql = strSql & "[Notes]) VALUES ("
    strSql = strSql & DbString(obj.RowID) & ","
    strSql = strSql & DbString(obj.BudgetID) & ","
    ' The two foreign keys are formatted through DbStringFK; the month values and the remaining
    ' fields go through DbString.
    strSql = strSql & DbStringFK(obj.FiscalYearID) & ","
    strSql = strSql & DbStringFK(obj.AccountID) & ","
    strSql = strSql & DbString(obj.Jan) & ","
    strSql = strSql & DbString(obj.Feb) & ","
    strSql = strSql & DbString(obj.Mar) & ","
    strSql = strSql & DbString(obj.Apr) & ","
    strSql = strSql & DbString(obj.May) & ","
    strSql = strSql & DbString(obj.Jun) & ","
    strSql = strSql & DbString(obj.Jul) & ","
    strSql = strSql & DbString(obj.Aug) & ","
    strSql = strSql & DbString(obj.Sep) & ","
    strSql = strSql & DbString(obj.Oct) & ","
    strSql = strSql & DbString(obj.Nov) & ","
    strSql = strSql & DbString(obj.Dec) & ","
    strSql = strSql & DbString(obj.BudgetType) & ","
    strSql = strSql & DbString(obj.Yearly) & ","
    strSql = strSql & DbString(obj.Notes) & ");"

    Insert = Connection.Execute(strSql)

  End Function

  ''' <summary>
  ''' Rewrites the seventeen non-key columns on the row matched by BudgetID, leaving RowID and
  ''' BudgetID untouched. Moving a budget to another fiscal year or account is therefore an ordinary
  ''' Update of those two columns.
  ''' </summary>
  Public Shared Function Update(ByRef obj As clsGXBudget) As Integer

    Dim strSql As String

    strSql = "UPDATE [Budget] SET "
    strSql = strSql & "[FiscalYearID] = " & DbStringFK(obj.FiscalYearID) & ","
    strSql = strSql & "[AccountID] = " & DbStringFK(obj.AccountID) & ","
    strSql = strSql & "[Jan] = " & DbString(obj.Jan) & ","
    strSql = strSql & "[Feb] = " & DbString(obj.Feb) & ","
    strSql = strSql & "[Mar] = " & DbString(obj.Mar) & ","
    strSql = strSql & "[Apr] = " & DbString(obj.Apr) & ","
    strSql = strSql & "[May] = " & DbString(obj.May) & ","
    strSql = strSql & "[Jun] = " & DbString(obj.Jun) & ","
    strSql = strSql & "[Jul] = " & DbString(obj.Jul) & ","
    strSql = strSql & "[Aug] = " & DbString(obj.Aug) & ","
    strSql = strSql & "[Sep] = " & DbString(obj.Sep) & ","
    strSql = strSql & "[Oct] = " & DbString(obj.Oct) & ","
    strSql = strSql & "[Nov] = " & DbString(obj.Nov) & ","
    strSql = strSql & "[Dec] = " & DbString(obj.Dec) & ","
    strSql = strSql & "[BudgetType] = " & DbString(obj.BudgetType) & ","
    strSql = strSql & "[Yearly] = " & DbString(obj.Yearly) & ","
    strSql = strSql & "[Notes] = " & DbString(obj.Notes)
    ' Appends " WHERE [BudgetID] = ..." with its own leading space, which is why the Notes line
    ' ends without a comma.
    strSql = strSql & GetPkWhereClause(obj)

    Update = Connection.Execute(strSql)

  End Function

  ''' <summary>
  ''' Replaces the leading "SELECT ", exactly seven characters, of the plain query with "SELECT
  ''' TOP(n) ". For intRows 12 the query begins "SELECT TOP(12) [RowID], [BudgetID], ...".
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

    Dim strSql As String

    strSql = GetSelectString(strWhere, strOrderBy)

    strSql = "SELECT TOP(" & DbString(intRows) & ") " & strSql.Substring(7)

    GetSelectString = strSql

  End Function

  ''' <summary>
  ''' An empty strWhere or strOrderBy drops that clause. Both are raw SQL fragments, such as the
  ''' "[FiscalYearID] = ..." conditions built by the By helpers below.
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

    Dim strSql As String

    strSql = "SELECT "
    strSql = strSql & "[RowID], [BudgetID], [FiscalYearID], [AccountID], [Jan], [Feb], [Mar], [Apr], [May], [Jun], [Jul], [Aug], [Sep], [Oct], [Nov], [Dec], [BudgetType], [Yearly], [Notes] "
    strSql = strSql & "FROM [Budget]"

    If Len(strWhere) > 0 Then
      strSql = strSql & " WHERE " & strWhere
    End If

    If Len(strOrderBy) > 0 Then
      strSql = strSql & " ORDER BY " & strOrderBy
    End If

    GetSelectString = strSql

  End Function

  ''' <summary>
  ''' True for one or more rows with this BudgetID.
  ''' </summary>
  Public Shared Function Exists(strBudgetID As String) As Boolean

    Dim strSql As String = String.Empty

    Exists = (Count("[BudgetID] = " & DbString(strBudgetID)) > 0)

  End Function

  ''' <summary>
  ''' True only when exactly one row has this RowID; zero or several matching rows give False.
  ''' </summary>
  Public Shared Function ExistsByRowID(strRowID As String) As Boolean

    ExistsByRowID = (Connection.Count("[Budget]", "[RowID] = " & DbStringFK(strRowID)) = 1)

  End Function

  Public Shared Function Count(strWhere As String) As Integer

    Count = Connection.Count("[Budget]", strWhere)

  End Function

  ''' <summary>
  ''' Budget rows are matched on BudgetID alone, never on RowID.
  ''' </summary>
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXBudget) As String

    Return " WHERE " & "[BudgetID] = " & DbString(obj.BudgetID)

  End Function

  Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader

    GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

  End Function

  Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, ByVal intRows As Integer) As clsDbReader

    GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

  End Function

  Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet

    GetDataSet = Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

  End Function

  ''' <summary>
  ''' Ordinals 0 to 18 follow the column list in GetSelectString, with the months at 4 to 15.
  ''' Inserting a column before Jan would shift every later index.
  ''' </summary>
  Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBudget

    Dim obj As New clsGXBudget

    rdr.MapValue(obj.RowID, 0)
    rdr.MapValue(obj.BudgetID, 1)
    rdr.MapValue(obj.FiscalYearID, 2)
    rdr.MapValue(obj.AccountID, 3)
    rdr.MapValue(obj.Jan, 4)
    rdr.MapValue(obj.Feb, 5)
    rdr.MapValue(obj.Mar, 6)
    rdr.MapValue(obj.Apr, 7)
    rdr.MapValue(obj.May, 8)
    rdr.MapValue(obj.Jun, 9)
    rdr.MapValue(obj.Jul, 10)
    rdr.MapValue(obj.Aug, 11)
    rdr.MapValue(obj.Sep, 12)
    rdr.MapValue(obj.Oct, 13)
    rdr.MapValue(obj.Nov, 14)
    rdr.MapValue(obj.Dec, 15)
    rdr.MapValue(obj.BudgetType, 16)
    rdr.MapValue(obj.Yearly, 17)
    rdr.MapValue(obj.Notes, 18)

    MapToObject = obj

  End Function

  ''' <summary>
  ''' The Try/Finally closes the reader even when Hashtable.Add throws on a repeated GetListKey, so
  ''' a failed load does not leave the reader open.
  ''' </summary>
  Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable

    Dim hshTemp As New Hashtable
    Dim rdr As clsDbReader

    rdr = GetDataReader(strWhere, strOrderBy)

    Try
      While rdr.Read()
        Dim obj = MapToObject(rdr)
        hshTemp.Add(obj.GetListKey, obj)
      End While
    Finally
      rdr.Close()
    End Try

    GetHashTable = hshTemp

  End Function

  Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList

    Dim arrTemp As New ArrayList
    Dim rdr As clsDbReader

    rdr = GetDataReader(strWhere, strOrderBy)

    While rdr.Read()
      Dim obj = MapToObject(rdr)
      arrTemp.Add(obj)
    End While

    rdr.Close()

    GetArrayList = arrTemp

  End Function

  ''' <summary>
  ''' Maps every returned row in query order. No rows give an empty list, not Nothing.
  ''' </summary>
  Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXBudget)

    Dim lstTemp As New List(Of clsGXBudget)
    Dim rdr As clsDbReader

    rdr = GetDataReader(strWhere, strOrderBy)

    While rdr.Read()
      lstTemp.Add(MapToObject(rdr))
    End While

    rdr.Close()

    GetList = lstTemp

  End Function

  ''' <summary>
  ''' TOP(intRows) limits the rows in SQL before any mapping happens.
  ''' </summary>
  Public Shared Function GetTopList(strWhere As String, strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXBudget)

    Dim lstTemp As New List(Of clsGXBudget)
    Dim rdr As clsDbReader

    rdr = GetDataReader(strWhere, strOrderBy, intRows)

    While rdr.Read()
      lstTemp.Add(MapToObject(rdr))
    End While

    rdr.Close()

    GetTopList = lstTemp

  End Function

  ''' <summary>
  ''' No ORDER BY is sent, so the row order is left to the database.
  ''' </summary>
  Public Shared Function GetListAll() As List(Of clsGXBudget)

    GetListAll = GetList("", "")

  End Function

  ''' <summary>
  ''' Typed form of GetHashTable. Dictionary.Add throws ArgumentException on a duplicate GetListKey,
  ''' and the Finally closes the reader as the exception propagates.
  ''' </summary>
  Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXBudget)

    Dim dicTemp As New Dictionary(Of String, clsGXBudget)
    Dim rdr As clsDbReader

    rdr = GetDataReader(strWhere, strOrderBy)

    Try
      While rdr.Read()
        Dim obj = MapToObject(rdr)
        dicTemp.Add(obj.GetListKey, obj)
      End While
    Finally
      rdr.Close()
    End Try

    GetDictionary = dicTemp

  End Function

  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBudget)

    GetDictionaryAll = GetDictionary("", "")

  End Function

  Public Shared Function CountAll() As Integer

    CountAll = Count("")

  End Function

  ''' <summary>
  ''' An empty ID returns Nothing without a query. Otherwise the last matching row read is returned,
  ''' or Nothing when none match.
  ''' </summary>
  Public Shared Function GetByKey(strBudgetID As String) As clsGXBudget

    GetByKey = Nothing
    Dim strSql As String = String.Empty
    If strBudgetID = String.Empty Then
      GetByKey = Nothing
      Exit Function
    End If
    Dim rdr As clsDbReader
    Dim obj As clsGXBudget = Nothing

    rdr = GetDataReader("[BudgetID] = " & DbString(strBudgetID), "")

    While rdr.Read()
      obj = MapToObject(rdr)
    End While

    rdr.Close()

    GetByKey = obj

  End Function

  ''' <summary>
  ''' There is no empty check here. The last row read wins, and no match returns Nothing.
  ''' </summary>
  Public Shared Function GetByRowID(strRowID As String) As clsGXBudget

    GetByRowID = Nothing
    Dim strSql As String = String.Empty
    Dim rdr As clsDbReader
    Dim obj As clsGXBudget = Nothing

    rdr = GetDataReader("[RowID] = " & DbString(strRowID), "")

    While rdr.Read()
      obj = MapToObject(rdr)
    End While

    rdr.Close()

    GetByRowID = obj

  End Function

  Private Shared Function DeleteByKey(strBudgetID As String) As Integer

    Dim strSql As String

    strSql = "DELETE FROM [Budget] WHERE "
    strSql = strSql & "[BudgetID] = " & DbString(strBudgetID)

    DeleteByKey = Connection.Execute(strSql)

  End Function

  Public Shared Function Delete(ByRef obj As clsGXBudget) As Integer

    Return DeleteByKey(obj.BudgetID)

  End Function

  ''' <summary>
  ''' Reads all matching budgets first, then deletes each through DeleteByKey and sums the counts
  ''' from Execute. The result starts at 0, so no match returns 0, and an empty strWhere removes the
  ''' whole table row by row.
  ''' </summary>
  Public Shared Function DeleteWhere(strWhere As String) As Integer

    For Each obj In GetList(strWhere, "")
      DeleteWhere += Delete(obj)
    Next

  End Function

  Public Shared Function DeleteAll() As Integer

    DeleteAll = DeleteWhere("")

  End Function

  ''' <summary>
  ''' Counts budget rows for one fiscal year, formatting the ID with DbStringFK as Insert does.
  ''' </summary>
  Public Shared Function CountByFiscalYearID(strFiscalYearID As String) As Integer

    Return Connection.Count("[Budget]", "[FiscalYearID] = " & DbStringFK(strFiscalYearID))

  End Function

  Public Shared Function GetListByFiscalYearID(strFiscalYearID As String) As List(Of clsGXBudget)

    Return GetList("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")

  End Function

  Public Shared Function GetDictionaryByFiscalYearID(strFiscalYearID As String) As Dictionary(Of String, clsGXBudget)

    Return GetDictionary("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")

  End Function


  ''' <summary>
  ''' Removes every budget row of one fiscal year, one key at a time, through DeleteWhere.
  ''' </summary>
  Public Shared Function DeleteByFiscalYearID(strFiscalYearID As String) As Integer

    Return DeleteWhere("[FiscalYearID] = " & DbStringFK(strFiscalYearID))

  End Function


  Public Shared Function CountByAccountID(strAccountID As String) As Integer

    Return Connection.Count("[Budget]", "[AccountID] = " & DbStringFK(strAccountID))

  End Function

  Public Shared Function GetListByAccountID(strAccountID As String) As List(Of clsGXBudget)

    Return GetList("[AccountID] = " & DbStringFK(strAccountID), "")

  End Function

  Public Shared Function GetDictionaryByAccountID(strAccountID As String) As Dictionary(Of String, clsGXBudget)

    Return GetDictionary("[AccountID] = " & DbStringFK(strAccountID), "")

  End Function


  ''' <summary>
  ''' Removes every budget row of one account, one key at a time, through DeleteWhere.
  ''' </summary>
  Public Shared Function DeleteByAccountID(strAccountID As String) As Integer

    Return DeleteWhere("[AccountID] = " & DbStringFK(strAccountID))

  End Function


  ''' <summary>
  ''' Looks a budget up by fiscal year and account together, formatting both IDs with DbString
  ''' rather than the DbStringFK used by the single-key helpers. When several rows share the pair,
  ''' the last one read is returned; none gives Nothing.
  ''' </summary>
  Public Shared Function GetByFiscalYearIDAccountID(strFiscalYearID As String, strAccountID As String) As clsGXBudget

    GetByFiscalYearIDAccountID = Nothing
    Dim strSql As String = String.Empty
    Dim rdr As clsDbReader
    Dim obj As clsGXBudget = Nothing

    rdr = GetDataReader("[FiscalYearID] = " & DbString(strFiscalYearID) & " AND " & "[AccountID] = " & DbString(strAccountID), "")

    While rdr.Read()
      obj = MapToObject(rdr)
    End While

    rdr.Close()

    GetByFiscalYearIDAccountID = obj

  End Function

  ''' <summary>
  ''' Loads one fiscal year's budgets keyed by GetAlternateListKey instead of GetListKey.
  ''' </summary>
  Public Shared Function GetAlternateDictionaryByFiscalYearID(strFiscalYearID As String) As Dictionary(Of String, clsGXBudget)

    Return GetAlternateDictionary("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")

  End Function

  ''' <summary>
  ''' Same as GetDictionary except for the key. Two rows with the same alternate key make Add throw,
  ''' and the Finally still closes the reader.
  ''' </summary>
  Public Shared Function GetAlternateDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXBudget)

    Dim dicTemp As New Dictionary(Of String, clsGXBudget)
    Dim rdr As clsDbReader

    rdr = GetDataReader(strWhere, strOrderBy)

    Try
      While rdr.Read()
        Dim obj = MapToObject(rdr)
        dicTemp.Add(obj.GetAlternateListKey, obj)
      End While
    Finally
      rdr.Close()
    End Try

    GetAlternateDictionary = dicTemp

  End Function

End Class
