' Reads and writes rows of the Benefits table for clsGXBenefits objects by building SQL text and
' passing it to the shared Connection object. Every read goes through GetSelectString, which fixes
' the column order, then GetDataReader, then MapToObject, whose column ordinals must stay aligned
' with that order. The list, hashtable and dictionary loaders differ only in the container they
' fill. Insert and Update handle writes, and both Update and the delete helpers find the row by
' BenefitID, with every delete ending in DeleteByKey. A separate query returns the benefit IDs
' paid to an employee in a year to date.
Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports System.Data

Friend Class prvGXBenefits

  ''' <summary>
  ''' Assigns a fresh GUID to an empty RowID or BenefitID before building the statement. Because obj
  ''' is a reference, the caller's object keeps the generated keys and can later be updated or
  ''' deleted by that same BenefitID. Returns whatever Connection.Execute reports for the statement.
  ''' </summary>
  Public Shared Function Insert(ByRef obj As clsGXBenefits) As Integer

    If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid()
    If obj.BenefitID = String.Empty Then obj.BenefitID = Connection.GetGuid()

    Dim strSql As String

    strSql = "INSERT INTO [Benefits] ("
    strSql = strSql & "[RowID],"
    strSql = strSql & "[BenefitID],"
    strSql = strSql & "[Description],"
    strSql = strSql & "[T4Box],"
    strSql = strSql & "[RL1Box],"
    strSql = strSql & "[IsTaxable],"
    strSql = strSql & "[ExpenseAccountID],"
    strSql = strSql & "[HSF],"
    strSql = strSql & "[WCB],"
    strSql = strSql & "[IsActive],"
    ' The column list must match the VALUES list below one for one. A new column also has to be
    ' added to Update, GetSelectString and MapToObject at the matching position.
    strSql = strSql & "[IncludeOnROEEarnings]) VALUES ("
    strSql = strSql & DbString(obj.RowID) & ","
    strSql = strSql & DbString(obj.BenefitID) & ","
    strSql = strSql & DbString(obj.Description) & ","
    strSql = strSql & DbString(obj.T4Box) & ","
    strSql = strSql & DbString(obj.RL1Box) & ","
    strSql = strSql & DbString(obj.IsTaxable) & ","
    ' ExpenseAccountID is the only value formatted through DbStringFK, the helper this class uses
    ' for foreign key columns.
    strSql = strSql & DbStringFK(obj.ExpenseAccountID) & ","
    strSql = strSql & DbString(obj.HSF) & ","
    strSql = strSql & DbString(obj.WCB) & ","
    strSql = strSql & DbString(obj.IsActive) & ","
    strSql = strSql & DbString(obj.IncludeOnROEEarnings) & ");"

    Insert = Connection.Execute(strSql)

  End Function

  ''' <summary>
  ''' Rewrites every non-key column from obj on the row whose BenefitID matches. RowID and BenefitID
  ''' are never written here, so a changed BenefitID on obj targets a different row.
  ''' </summary>
  Public Shared Function Update(ByRef obj As clsGXBenefits) As Integer

    Dim strSql As String

    strSql = "UPDATE [Benefits] SET "
    strSql = strSql & "[Description] = " & DbString(obj.Description) & ","
    strSql = strSql & "[T4Box] = " & DbString(obj.T4Box) & ","
    strSql = strSql & "[RL1Box] = " & DbString(obj.RL1Box) & ","
    strSql = strSql & "[IsTaxable] = " & DbString(obj.IsTaxable) & ","
    strSql = strSql & "[ExpenseAccountID] = " & DbStringFK(obj.ExpenseAccountID) & ","
    strSql = strSql & "[HSF] = " & DbString(obj.HSF) & ","
    strSql = strSql & "[WCB] = " & DbString(obj.WCB) & ","
    strSql = strSql & "[IsActive] = " & DbString(obj.IsActive) & ","
    ' The last assignment has no trailing comma, because GetPkWhereClause supplies its own leading
    ' space and the WHERE keyword.
    strSql = strSql & "[IncludeOnROEEarnings] = " & DbString(obj.IncludeOnROEEarnings)
    strSql = strSql & GetPkWhereClause(obj)

    Update = Connection.Execute(strSql)

  End Function

  ''' <summary>
  ''' Builds the ordinary SELECT, drops its first seven characters, which are exactly "SELECT ", and
  ''' puts "SELECT TOP(n) " in their place. With intRows 5 the text becomes "SELECT TOP(5) [RowID],
  ''' ...". This relies on the two-argument overload always starting with "SELECT " followed by one
  ''' space.
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

    Dim strSql As String

    strSql = GetSelectString(strWhere, strOrderBy)

    strSql = "SELECT TOP(" & DbString(intRows) & ") " & strSql.Substring(7)

    GetSelectString = strSql

  End Function

  ''' <summary>
  ''' The where and order arguments are raw SQL fragments appended as given. An empty or Nothing
  ''' argument, for which Len returns 0, leaves that clause out, so GetList("", "") reads the whole
  ''' table unordered.
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

    Dim strSql As String

    strSql = "SELECT "
    strSql = strSql & "[RowID], [BenefitID], [Description], [T4Box], [RL1Box], [IsTaxable], [ExpenseAccountID], [HSF], [WCB], [IsActive], [IncludeOnROEEarnings] "
    strSql = strSql & "FROM [Benefits]"

    If Len(strWhere) > 0 Then
      strSql = strSql & " WHERE " & strWhere
    End If

    If Len(strOrderBy) > 0 Then
      strSql = strSql & " ORDER BY " & strOrderBy
    End If

    GetSelectString = strSql

  End Function

  ''' <summary>
  ''' True when one or more rows carry this BenefitID, counted through Count.
  ''' </summary>
  Public Shared Function Exists(strBenefitID As String) As Boolean

    Dim strSql As String = String.Empty

    Exists = (Count("[BenefitID] = " & DbString(strBenefitID)) > 0)

  End Function

  ''' <summary>
  ''' Unlike Exists, returns True only when exactly one row matches. If two benefits share a
  ''' description the result is False.
  ''' </summary>
  Public Shared Function ExistsByDescription(strDescription As String) As Boolean

    ExistsByDescription = (Connection.Count("[Benefits]", "[Description] = " & DbStringFK(strDescription)) = 1)

  End Function

  ''' <summary>
  ''' Same exactly-one rule as ExistsByDescription, applied to RowID.
  ''' </summary>
  Public Shared Function ExistsByRowID(strRowID As String) As Boolean

    ExistsByRowID = (Connection.Count("[Benefits]", "[RowID] = " & DbStringFK(strRowID)) = 1)

  End Function

  Public Shared Function Count(strWhere As String) As Integer

    Count = Connection.Count("[Benefits]", strWhere)

  End Function

  ''' <summary>
  ''' BenefitID alone identifies the row for Update; RowID plays no part in matching.
  ''' </summary>
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXBenefits) As String

    Return " WHERE " & "[BenefitID] = " & DbString(obj.BenefitID)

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
  ''' Reads the current row by ordinal, so positions 0 to 10 must stay in the order of the column
  ''' list in GetSelectString. The caller owns the reader and must already have called Read.
  ''' </summary>
  Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBenefits

    Dim obj As New clsGXBenefits

    rdr.MapValue(obj.RowID, 0)
    rdr.MapValue(obj.BenefitID, 1)
    rdr.MapValue(obj.Description, 2)
    rdr.MapValue(obj.T4Box, 3)
    rdr.MapValue(obj.RL1Box, 4)
    rdr.MapValue(obj.IsTaxable, 5)
    rdr.MapValue(obj.ExpenseAccountID, 6)
    rdr.MapValue(obj.HSF, 7)
    rdr.MapValue(obj.WCB, 8)
    rdr.MapValue(obj.IsActive, 9)
    rdr.MapValue(obj.IncludeOnROEEarnings, 10)

    MapToObject = obj

  End Function

  ''' <summary>
  ''' Keys each object by GetListKey. Hashtable.Add throws on a repeated key, so two rows giving the
  ''' same key stop the load with an exception.
  ''' </summary>
  Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable

    Dim hshTemp As New Hashtable
    Dim rdr As clsDbReader

    rdr = GetDataReader(strWhere, strOrderBy)

    While rdr.Read()
      Dim obj = MapToObject(rdr)
      hshTemp.Add(obj.GetListKey, obj)
    End While

    rdr.Close()

    GetHashTable = hshTemp

  End Function

  ''' <summary>
  ''' Same read loop as GetList, but it fills an untyped ArrayList, keeping the row order produced
  ''' by strOrderBy.
  ''' </summary>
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

  Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXBenefits)

    Dim lstTemp As New List(Of clsGXBenefits)
    Dim rdr As clsDbReader

    rdr = GetDataReader(strWhere, strOrderBy)

    While rdr.Read()
      lstTemp.Add(MapToObject(rdr))
    End While

    rdr.Close()

    GetList = lstTemp

  End Function

  ''' <summary>
  ''' The row cap is applied in SQL through the TOP form of GetSelectString, so at most intRows
  ''' objects are mapped.
  ''' </summary>
  Public Shared Function GetTopList(strWhere As String, strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXBenefits)

    Dim lstTemp As New List(Of clsGXBenefits)
    Dim rdr As clsDbReader

    rdr = GetDataReader(strWhere, strOrderBy, intRows)

    While rdr.Read()
      lstTemp.Add(MapToObject(rdr))
    End While

    rdr.Close()

    GetTopList = lstTemp

  End Function

  ''' <summary>
  ''' Returns the whole table sorted by description.
  ''' </summary>
  Public Shared Function GetListAll() As List(Of clsGXBenefits)

    GetListAll = GetList("", "[Description]")

  End Function

  ''' <summary>
  ''' Typed form of GetHashTable. Dictionary.Add likewise throws ArgumentException when two rows
  ''' give the same GetListKey.
  ''' </summary>
  Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXBenefits)

    Dim dicTemp As New Dictionary(Of String, clsGXBenefits)
    Dim rdr As clsDbReader

    rdr = GetDataReader(strWhere, strOrderBy)

    While rdr.Read()
      Dim obj = MapToObject(rdr)
      dicTemp.Add(obj.GetListKey, obj)
    End While

    rdr.Close()

    GetDictionary = dicTemp

  End Function

  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBenefits)

    GetDictionaryAll = GetDictionary("", "[Description]")

  End Function

  Public Shared Function CountAll() As Integer

    CountAll = Count("")

  End Function

  ''' <summary>
  ''' An empty ID returns Nothing without querying. Otherwise each matching row overwrites obj, so
  ''' the last row read wins, and no match leaves Nothing.
  ''' </summary>
  Public Shared Function GetByKey(strBenefitID As String) As clsGXBenefits

    GetByKey = Nothing
    Dim strSql As String = String.Empty
    If strBenefitID = String.Empty Then
      GetByKey = Nothing
      Exit Function
    End If
    Dim rdr As clsDbReader
    Dim obj As clsGXBenefits = Nothing

    rdr = GetDataReader("[BenefitID] = " & DbString(strBenefitID), "")

    While rdr.Read()
      obj = MapToObject(rdr)
    End While

    rdr.Close()

    GetByKey = obj

  End Function

  ''' <summary>
  ''' There is no empty-string shortcut here. When several benefits share a description, the last
  ''' row read is returned.
  ''' </summary>
  Public Shared Function GetByDescription(strDescription As String) As clsGXBenefits

    GetByDescription = Nothing
    Dim strSql As String = String.Empty
    Dim rdr As clsDbReader
    Dim obj As clsGXBenefits = Nothing

    rdr = GetDataReader("[Description] = " & DbString(strDescription), "")

    While rdr.Read()
      obj = MapToObject(rdr)
    End While

    rdr.Close()

    GetByDescription = obj

  End Function

  ''' <summary>
  ''' Same last-row-wins loop as GetByKey, filtered on RowID.
  ''' </summary>
  Public Shared Function GetByRowID(strRowID As String) As clsGXBenefits

    GetByRowID = Nothing
    Dim strSql As String = String.Empty
    Dim rdr As clsDbReader
    Dim obj As clsGXBenefits = Nothing

    rdr = GetDataReader("[RowID] = " & DbString(strRowID), "")

    While rdr.Read()
      obj = MapToObject(rdr)
    End While

    rdr.Close()

    GetByRowID = obj

  End Function

  ''' <summary>
  ''' Private, so outside callers delete through Delete or DeleteWhere.
  ''' </summary>
  Private Shared Function DeleteByKey(strBenefitID As String) As Integer

    Dim strSql As String

    strSql = "DELETE FROM [Benefits] WHERE "
    strSql = strSql & "[BenefitID] = " & DbString(strBenefitID)

    DeleteByKey = Connection.Execute(strSql)

  End Function

  Public Shared Function Delete(ByRef obj As clsGXBenefits) As Integer

    Return DeleteByKey(obj.BenefitID)

  End Function

  ''' <summary>
  ''' Loads every matching benefit first, then deletes each by its BenefitID and adds up the counts
  ''' from Execute. The result starts at 0, so no match returns 0, and an empty strWhere deletes
  ''' every row one at a time.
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
  ''' Counts benefits linked to one expense account, formatting the ID with DbStringFK as Insert
  ''' does.
  ''' </summary>
  Public Shared Function CountByExpenseAccountID(strExpenseAccountID As String) As Integer

    Return Connection.Count("[Benefits]", "[ExpenseAccountID] = " & DbStringFK(strExpenseAccountID))

  End Function

  Public Shared Function GetListByExpenseAccountID(strExpenseAccountID As String) As List(Of clsGXBenefits)

    Return GetList("[ExpenseAccountID] = " & DbStringFK(strExpenseAccountID), "[Description]")

  End Function

  Public Shared Function GetDictionaryByExpenseAccountID(strExpenseAccountID As String) As Dictionary(Of String, clsGXBenefits)

    Return GetDictionary("[ExpenseAccountID] = " & DbStringFK(strExpenseAccountID), "")

  End Function


  ''' <summary>
  ''' Goes through DeleteWhere, so each benefit of the account is listed and then removed
  ''' individually by key.
  ''' </summary>
  Public Shared Function DeleteByExpenseAccountID(strExpenseAccountID As String) As Integer

    Return DeleteWhere("[ExpenseAccountID] = " & DbStringFK(strExpenseAccountID))

  End Function


  ''' <summary>
  ''' Sorts on the unbracketed Description column.
  ''' </summary>
  Public Shared Function GetArrayListAll() As ArrayList

    GetArrayListAll = GetArrayList("", "Description")

  End Function

  ''' <summary>
  ''' Filters on IsActive equal to the DbString form of True, the same formatting Insert uses when
  ''' it writes the flag.
  ''' </summary>
  Public Shared Function GetArrayListActive() As ArrayList

    GetArrayListActive = GetArrayList("IsActive = " & DbString(True), "Description")

  End Function

  ''' <summary>
  ''' Returns distinct BenefitIDs from the employee's pay cheque details dated from January 1 of the
  ''' cheque date's year up to and including the cheque date itself, since BETWEEN includes both
  ''' ends. A cheque in June therefore covers January through that June day. Detail lines with a
  ''' zero amount or no BenefitID are left out, and DISTINCT keeps each ID once however many cheques
  ''' carry it.
  ''' </summary>
  Public Shared Function GetIDListForEmployeeAndDate(strEmployeeID As String, dtmChequeDate As Date) As List(Of String)

    Dim lstTemp As List(Of String)
    Dim strSql As String

    strSql = "SELECT DISTINCT [BenefitID]"
    strSql = strSql & " FROM [PayCheques], [PayChequeDetails]"
    ' Joins the two tables in the WHERE clause on PayChequeID.
    strSql = strSql & " WHERE [PayCheques].[PayChequeID] = [PayChequeDetails].[PayChequeID]"
    strSql = strSql & " AND [PayCheques].[EmployeeID] = " & DbString(strEmployeeID)
    strSql = strSql & " AND [PayCheques].[ChequeDate] BETWEEN " & DbString(New Date(dtmChequeDate.Year, 1, 1)) & " AND " & DbString(dtmChequeDate) & " "
    strSql = strSql & " AND [PayChequeDetails].[Amount] <> 0"
    strSql = strSql & " AND [PayChequeDetails].[BenefitID] IS NOT NULL"

    lstTemp = Connection.GetStringList(strSql)

    GetIDListForEmployeeAndDate = lstTemp

  End Function

  ''' <summary>
  ''' Same active filter as GetArrayListActive, returned as a typed list.
  ''' </summary>
  Public Shared Function GetListActive() As List(Of clsGXBenefits)

    GetListActive = GetList("IsActive = " & DbString(True), "Description")

  End Function

End Class
