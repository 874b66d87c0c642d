''' <summary>
''' Builds SQL text for the Employees table and runs it through the shared glbConnections.Connection
''' to insert, update, count, read and delete employee rows, mapping each result row into a
''' clsGXEmployees object. Every read goes through GetSelectString, whose fixed column order must
''' match the ordinal positions that MapToObject reads. The collection getters open a reader, map
''' each row, and close the reader before returning. Delete removes rows from six related providers
''' before it removes the employee row, and DeleteWhere and the foreign-key delete route through
''' that path. Custom methods build status filters, work out balance totals and the next employee
''' number, and look up duplicates.
''' </summary>
Friend Class prvGXEmployees
#Region "Standard Data Access"

  ''' <summary>
  ''' Empty RowID and EmployeeID values are filled with new values from the connection's GetGuid
  ''' before the SQL is built. Because obj is passed ByRef, the caller's variable holds those
  ''' generated keys after the call. The result is whatever Execute returns for the statement.
  ''' </summary>
  Overloads Public Shared Function Insert(ByRef obj As clsGXEmployees) As Integer
    If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
    If obj.EmployeeID = String.Empty Then obj.EmployeeID = glbConnections.Connection.GetGuid
    ' The 35 bracketed column names and the 35 values after VALUES are matched by position only.
    ' Adding, removing or reordering one side without the other shifts every later value into the
    ' wrong column.
    Dim strSql As String = "INSERT INTO [Employees] ("
    strSql &= "[RowID],"
    strSql &= "[EmployeeID],"
    strSql &= "[EmployeeNumber],"
    strSql &= "[Tag],"
    strSql &= "[FirstName],"
    strSql &= "[MiddleInitial],"
    strSql &= "[LastName],"
    strSql &= "[Address1],"
    strSql &= "[Address2],"
    strSql &= "[City],"
    strSql &= "[Province],"
    strSql &= "[PostalCode],"
    strSql &= "[PhoneNumber],"
    strSql &= "[FaxNumber],"
    strSql &= "[SIN],"
    strSql &= "[SINExpiryDate],"
    strSql &= "[DateOfBirth],"
    strSql &= "[DateHired],"
    strSql &= "[DateTerminated],"
    strSql &= "[TaxTable],"
    strSql &= "[PayCycle],"
    strSql &= "[Status],"
    strSql &= "[RetainVacationPay],"
    strSql &= "[AccruedVacationPay],"
    strSql &= "[VacationPayExpenseAccountID],"
    strSql &= "[VacationOnVacationPay],"
    strSql &= "[AccruedAdvances],"
    strSql &= "[TD1ClaimProvincial],"
    strSql &= "[TD1ClaimFederal],"
    strSql &= "[RL1BoxOSource],"
    strSql &= "[RPPRegistrationNumber],"
    strSql &= "[WCBRate],"
    strSql &= "[JobTitle],"
    strSql &= "[T4Box45],"
    strSql &= "[T4Box29]) VALUES ("
    strSql &= utlData.DbString(obj.RowID) & ","
    strSql &= utlData.DbString(obj.EmployeeID) & ","
    strSql &= utlData.DbString(obj.EmployeeNumber) & ","
    strSql &= utlData.DbString(obj.Tag) & ","
    strSql &= utlData.DbString(obj.FirstName) & ","
    strSql &= utlData.DbString(obj.MiddleInitial) & ","
    strSql &= utlData.DbString(obj.LastName) & ","
    strSql &= utlData.DbString(obj.Address1) & ","
    strSql &= utlData.DbString(obj.Address2) & ","
    strSql &= utlData.DbString(obj.City) & ","
    strSql &= utlData.DbString(obj.Province) & ","
    strSql &= utlData.DbString(obj.PostalCode) & ","
    strSql &= utlData.DbString(obj.PhoneNumber) & ","
    strSql &= utlData.DbString(obj.FaxNumber) & ","
    strSql &= utlData.DbString(obj.SIN) & ","
    strSql &= utlData.DbString(obj.SINExpiryDate) & ","
    strSql &= utlData.DbString(obj.DateOfBirth) & ","
    strSql &= utlData.DbString(obj.DateHired) & ","
    strSql &= utlData.DbString(obj.DateTerminated) & ","
    strSql &= utlData.DbString(obj.TaxTable) & ","
    strSql &= utlData.DbString(obj.PayCycle) & ","
    strSql &= utlData.DbString(obj.Status) & ","
    strSql &= utlData.DbString(obj.RetainVacationPay) & ","
    strSql &= utlData.DbString(obj.AccruedVacationPay) & ","
    ' The account ID is the one value rendered with DbStringFK rather than DbString, here and in
    ' Update, matching how the other VacationPayExpenseAccountID queries below quote it.
    strSql &= utlData.DbStringFK(obj.VacationPayExpenseAccountID) & ","
    strSql &= utlData.DbString(obj.VacationOnVacationPay) & ","
    strSql &= utlData.DbString(obj.AccruedAdvances) & ","
    strSql &= utlData.DbString(obj.TD1ClaimProvincial) & ","
    strSql &= utlData.DbString(obj.TD1ClaimFederal) & ","
    strSql &= utlData.DbString(obj.RL1BoxOSource) & ","
    strSql &= utlData.DbString(obj.RPPRegistrationNumber) & ","
    strSql &= utlData.DbString(obj.WCBRate) & ","
    strSql &= utlData.DbString(obj.JobTitle) & ","
    strSql &= utlData.DbString(obj.T4Box45) & ","
    strSql &= utlData.DbString(obj.T4Box29) & ");"
    Return glbConnections.Connection.Execute(strSql)
  End Function

  ''' <summary>
  ''' Every column except RowID and EmployeeID is overwritten from obj, and the row is located by
  ''' EmployeeID through GetPkWhereClause. An Update cannot change either key, and the target row is
  ''' identified by obj.EmployeeID.
  ''' </summary>
  Overloads Public Shared Function Update(ByRef obj As clsGXEmployees) As Integer
    Dim strSql As String = "UPDATE [Employees] SET "
    strSql = strSql & "[EmployeeNumber] = " & utlData.DbString(obj.EmployeeNumber) & ","
    strSql = strSql & "[Tag] = " & utlData.DbString(obj.Tag) & ","
    strSql = strSql & "[FirstName] = " & utlData.DbString(obj.FirstName) & ","
    strSql = strSql & "[MiddleInitial] = " & utlData.DbString(obj.MiddleInitial) & ","
    strSql = strSql & "[LastName] = " & utlData.DbString(obj.LastName) & ","
    strSql = strSql & "[Address1] = " & utlData.DbString(obj.Address1) & ","
    strSql = strSql & "[Address2] = " & utlData.DbString(obj.Address2) & ","
    strSql = strSql & "[City] = " & utlData.DbString(obj.City) & ","
    strSql = strSql & "[Province] = " & utlData.DbString(obj.Province) & ","
    strSql = strSql & "[PostalCode] = " & utlData.DbString(obj.PostalCode) & ","
    strSql = strSql & "[PhoneNumber] = " & utlData.DbString(obj.PhoneNumber) & ","
    strSql = strSql & "[FaxNumber] = " & utlData.DbString(obj.FaxNumber) & ","
    strSql = strSql & "[SIN] = " & utlData.DbString(obj.SIN) & ","
    strSql = strSql & "[SINExpiryDate] = " & utlData.DbString(obj.SINExpiryDate) & ","
    strSql = strSql & "[DateOfBirth] = " & utlData.DbString(obj.DateOfBirth) & ","
    strSql = strSql & "[DateHired] = " & utlData.DbString(obj.DateHired) & ","
    strSql = strSql & "[DateTerminated] = " & utlData.DbString(obj.DateTerminated) & ","
    strSql = strSql & "[TaxTable] = " & utlData.DbString(obj.TaxTable) & ","
    strSql = strSql & "[PayCycle] = " & utlData.DbString(obj.PayCycle) & ","
    strSql = strSql & "[Status] = " & utlData.DbString(obj.Status) & ","
    strSql = strSql & "[RetainVacationPay] = " & utlData.DbString(obj.RetainVacationPay) & ","
    strSql = strSql & "[AccruedVacationPay] = " & utlData.DbString(obj.AccruedVacationPay) & ","
    strSql = strSql & "[VacationPayExpenseAccountID] = " & utlData.DbStringFK(obj.VacationPayExpenseAccountID) & ","
    strSql = strSql & "[VacationOnVacationPay] = " & utlData.DbString(obj.VacationOnVacationPay) & ","
    strSql = strSql & "[AccruedAdvances] = " & utlData.DbString(obj.AccruedAdvances) & ","
    strSql = strSql & "[TD1ClaimProvincial] = " & utlData.DbString(obj.TD1ClaimProvincial) & ","
    strSql = strSql & "[TD1ClaimFederal] = " & utlData.DbString(obj.TD1ClaimFederal) & ","
    strSql = strSql & "[RL1BoxOSource] = " & utlData.DbString(obj.RL1BoxOSource) & ","
    strSql = strSql & "[RPPRegistrationNumber] = " & utlData.DbString(obj.RPPRegistrationNumber) & ","
    strSql = strSql & "[WCBRate] = " & utlData.DbString(obj.WCBRate) & ","
    strSql = strSql & "[JobTitle] = " & utlData.DbString(obj.JobTitle) & ","
    strSql = strSql & "[T4Box45] = " & utlData.DbString(obj.T4Box45) & ","
    ' The last assignment has no trailing comma because GetPkWhereClause appends " WHERE ..."
    ' directly after it.
    strSql = strSql & "[T4Box29] = " & utlData.DbString(obj.T4Box29)
    strSql &= GetPkWhereClause(obj)
    Return glbConnections.Connection.Execute(strSql)
  End Function

  ''' <summary>
  ''' Builds the full SELECT and swaps its first seven characters, "SELECT ", for a TOP prefix. For
  ''' example, with intRows 10, "SELECT [RowID], ..." becomes "SELECT TOP(10) [RowID], ...". The
  ''' WHERE and ORDER BY from the base string are kept.
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As String
    Dim strSql As String = GetSelectString(strWhere, strOrderBy)
    strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)
    Return strSql
  End Function

  ''' <summary>
  ''' The column order here fixes the ordinals 0 to 34 that MapToObject uses, so a new column must
  ''' be added at the same position in both places. A Nothing or empty strWhere or strOrderBy gives
  ''' Len 0, and the clause is then left out entirely.
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
    Dim strSql As String
    strSql = "SELECT "
    strSql &= "[RowID], [EmployeeID], [EmployeeNumber], [Tag], [FirstName], [MiddleInitial], [LastName], [Address1], [Address2], [City], [Province], [PostalCode], [PhoneNumber], [FaxNumber], [SIN], [SINExpiryDate], [DateOfBirth], [DateHired], [DateTerminated], [TaxTable], [PayCycle], [Status], [RetainVacationPay], [AccruedVacationPay], [VacationPayExpenseAccountID], [VacationOnVacationPay], [AccruedAdvances], [TD1ClaimProvincial], [TD1ClaimFederal], [RL1BoxOSource], [RPPRegistrationNumber], [WCBRate], [JobTitle], [T4Box45], [T4Box29] "
    strSql &= "FROM [Employees]"
    If Len(strWhere) > 0 Then
      strSql = strSql & " WHERE " & strWhere
    End If
    If Len(strOrderBy) > 0 Then
      strSql = strSql & " ORDER BY " & strOrderBy
    End If
    Return strSql
  End Function

  ''' <summary>
  ''' Counts rows with this EmployeeID and returns True for any count above zero.
  ''' </summary>
  Public Overloads Shared Function Exists(ByVal strEmployeeID As String) As Boolean
    Dim strSql As String = String.Empty
    Return (Count("[EmployeeID] = " & utlData.DbString(strEmployeeID)) > 0)
  End Function

  ''' <summary>
  ''' Returns True only when exactly one row has this employee number. No match or two or more
  ''' matches both give False.
  ''' </summary>
  Public Overloads Shared Function ExistsByEmployeeNumber(ByVal strEmployeeNumber As String) As Boolean
    Return (glbConnections.Connection.Count("[Employees]", "[EmployeeNumber] = " & utlData.DbStringFK(strEmployeeNumber)) = 1)
  End Function

  ''' <summary>
  ''' As with the employee number check, only a count of exactly one returns True.
  ''' </summary>
  Public Overloads Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
    Return (glbConnections.Connection.Count("[Employees]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
  End Function

  ''' <summary>
  ''' The where text is passed through unchanged, so callers supply a full condition without the
  ''' WHERE keyword. CountAll passes an empty string.
  ''' </summary>
  Public Shared Function Count(ByVal strWhere As String) As Integer
    Return glbConnections.Connection.Count("[Employees]", strWhere)
  End Function

  ''' <summary>
  ''' EmployeeID alone identifies the row for Update. The leading space lets the result be appended
  ''' straight after the SET list.
  ''' </summary>
  Private Overloads Shared Function GetPkWhereClause(ByRef obj As clsGXEmployees) As String
    Dim strWhere As String = " WHERE "
    strWhere &= "[EmployeeID] = " & utlData.DbString(obj.EmployeeID)
    Return strWhere
  End Function

  ''' <summary>
  ''' Returns an open reader over the filtered and sorted select. The caller must call Read before
  ''' mapping and must close the reader afterwards, as the list builders below do.
  ''' </summary>
  Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
  End Function

  ''' <summary>
  ''' Same as the two-argument overload but uses the TOP select, so at most intRows rows come back.
  ''' </summary>
  Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As clsDbReader
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
  End Function

  ''' <summary>
  ''' Loads the same select into a DataSet instead of streaming it through a reader.
  ''' </summary>
  Public Overloads Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
    Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
  End Function

  ''' <summary>
  ''' Copies the reader's current row into a new object by column position. It must be called only
  ''' after Read has returned True, and positions 0 to 34 follow the column list in GetSelectString
  ''' one for one.
  ''' </summary>
  Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEmployees
    Dim obj As New clsGXEmployees
    rdr.MapValue(obj.RowID, 0)
    rdr.MapValue(obj.EmployeeID, 1)
    rdr.MapValue(obj.EmployeeNumber, 2)
    rdr.MapValue(obj.Tag, 3)
    rdr.MapValue(obj.FirstName, 4)
    rdr.MapValue(obj.MiddleInitial, 5)
    rdr.MapValue(obj.LastName, 6)
    rdr.MapValue(obj.Address1, 7)
    rdr.MapValue(obj.Address2, 8)
    rdr.MapValue(obj.City, 9)
    rdr.MapValue(obj.Province, 10)
    rdr.MapValue(obj.PostalCode, 11)
    rdr.MapValue(obj.PhoneNumber, 12)
    rdr.MapValue(obj.FaxNumber, 13)
    rdr.MapValue(obj.SIN, 14)
    rdr.MapValue(obj.SINExpiryDate, 15)
    rdr.MapValue(obj.DateOfBirth, 16)
    rdr.MapValue(obj.DateHired, 17)
    rdr.MapValue(obj.DateTerminated, 18)
    rdr.MapValue(obj.TaxTable, 19)
    rdr.MapValue(obj.PayCycle, 20)
    rdr.MapValue(obj.Status, 21)
    rdr.MapValue(obj.RetainVacationPay, 22)
    rdr.MapValue(obj.AccruedVacationPay, 23)
    rdr.MapValue(obj.VacationPayExpenseAccountID, 24)
    rdr.MapValue(obj.VacationOnVacationPay, 25)
    rdr.MapValue(obj.AccruedAdvances, 26)
    rdr.MapValue(obj.TD1ClaimProvincial, 27)
    rdr.MapValue(obj.TD1ClaimFederal, 28)
    rdr.MapValue(obj.RL1BoxOSource, 29)
    rdr.MapValue(obj.RPPRegistrationNumber, 30)
    rdr.MapValue(obj.WCBRate, 31)
    rdr.MapValue(obj.JobTitle, 32)
    rdr.MapValue(obj.T4Box45, 33)
    rdr.MapValue(obj.T4Box29, 34)
    Return obj
  End Function

  ''' <summary>
  ''' Keys each object by its GetListKey. Hashtable.Add throws if two rows produce the same key, so
  ''' the filter must not return rows that share a key.
  ''' </summary>
  Public Overloads Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
    Dim rdr As clsDbReader
    Dim hshData As New Hashtable
    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      Dim obj As clsGXEmployees = MapToObject(rdr)
      hshData.Add(obj.GetListKey, obj)
    Loop
    rdr.Close()
    Return hshData
  End Function

  ''' <summary>
  ''' Keeps rows in the order the reader returns them, which is the strOrderBy order when one is
  ''' given.
  ''' </summary>
  Public Overloads Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
    Dim rdr As clsDbReader
    Dim arrData As New ArrayList
    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      Dim obj As clsGXEmployees = MapToObject(rdr)
      arrData.Add(obj)
    Loop
    rdr.Close()
    Return arrData
  End Function

  ''' <summary>
  ''' Gives a typed list of every matching row in reader order. Most custom methods below are thin
  ''' wrappers that supply their own where and order text to this method.
  ''' </summary>
  Public Overloads Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEmployees)
    Dim rdr As clsDbReader
    Dim lstData As New List(Of clsGXEmployees)
    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      lstData.Add(MapToObject(rdr))
    Loop
    rdr.Close()
    Return lstData
  End Function

  ''' <summary>
  ''' Like GetList, but the query is capped at intRows rows through the TOP overload of
  ''' GetSelectString.
  ''' </summary>
  Public Overloads Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As List(Of clsGXEmployees)
    Dim rdr As clsDbReader
    Dim lstData As New List(Of clsGXEmployees)
    rdr = GetDataReader(strWhere, strOrderBy, intRows)
    Do While rdr.Read
      lstData.Add(MapToObject(rdr))
    Loop
    rdr.Close()
    Return lstData
  End Function

  ''' <summary>
  ''' Empty filter and sort strings make GetSelectString leave out both clauses, so every employee
  ''' is returned in whatever order the database produces.
  ''' </summary>
  Public Overloads Shared Function GetListAll() As List(Of clsGXEmployees)
    Return GetList("", "")
  End Function

  ''' <summary>
  ''' Keys each object by GetListKey. Dictionary.Add throws ArgumentException when a second row
  ''' yields a key already present.
  ''' </summary>
  Public Overloads Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEmployees)
    Dim rdr As clsDbReader
    Dim dicData As New Dictionary(Of String, clsGXEmployees)
    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      Dim obj As clsGXEmployees = MapToObject(rdr)
      dicData.Add(obj.GetListKey, obj)
    Loop
    rdr.Close()
    Return dicData
  End Function

  Public Overloads Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEmployees)
    Return GetDictionary("", "")
  End Function

  Public Shared Function CountAll() As Integer
    Return Count("")
  End Function

  ''' <summary>
  ''' An empty ID returns Nothing without querying. Otherwise every matching row is mapped in turn
  ''' and the last one read is returned, or Nothing if no row matched.
  ''' </summary>
  Overloads Public Shared Function GetByKey(ByVal strEmployeeID As String) As clsGXEmployees
    Dim rdr As clsDbReader
    Dim clsItem As clsGXEmployees = Nothing
    Dim strLastRowId As String
    strLastRowId = String.Empty
      If strEmployeeID = String.Empty Then Return Nothing
      rdr = GetDataReader("[EmployeeID] = " & utlData.DbString(strEmployeeID), "")
      Do While rdr.Read
        clsItem = MapToObject(rdr)
      Loop
      rdr.Close()
      Return clsItem
  End Function

  ''' <summary>
  ''' There is no empty-string check here, so the query always runs. If several rows share the
  ''' number, the last row read wins.
  ''' </summary>
  Overloads Public Shared Function GetByEmployeeNumber(ByVal strEmployeeNumber As String) As clsGXEmployees
    Dim rdr As clsDbReader
    Dim obj As clsGXEmployees = Nothing
    Dim strLastRowId As String
    strLastRowId = String.Empty
    rdr = GetDataReader("[EmployeeNumber] = " & utlData.DbString(strEmployeeNumber), "")
    Do While rdr.Read
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function

  ''' <summary>
  ''' Follows the same last-row-wins loop as GetByEmployeeNumber. The result is Nothing when the
  ''' RowID matches no row.
  ''' </summary>
  Overloads Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEmployees
    Dim rdr As clsDbReader
    Dim obj As clsGXEmployees = Nothing
    Dim strLastRowId As String
    strLastRowId = String.Empty
    rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
    Do While rdr.Read
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function

  ''' <summary>
  ''' Deletes only the employee row. Being private, it is reached through Delete, which clears the
  ''' related rows first.
  ''' </summary>
  Private Overloads Shared Function DeleteByKey(ByVal strEmployeeID As String) As Integer
    Dim strSql As String = "DELETE FROM [Employees] WHERE "
    strSql = strSql & "[EmployeeID] = " & utlData.DbString(strEmployeeID)

    Return glbConnections.Connection.Execute(strSql)
  End Function

  ''' <summary>
  ''' The six related tables are cleared by EmployeeID before the employee row itself is removed, so
  ''' no rows keyed to this employee remain. Only the count from the final employee delete is
  ''' returned. The counts from the child deletes are discarded.
  ''' </summary>
  Overloads Public Shared Function Delete(ByRef obj As clsGXEmployees) As Integer
    prvGXEmployeeBenefits.DeleteByEmployeeID(obj.EmployeeID)
    prvGXEmployeeDeductions.DeleteByEmployeeID(obj.EmployeeID)
    prvGXEmployeePayTypes.DeleteByEmployeeID(obj.EmployeeID)
    prvGXEmployeeManualAdjustmentsT4.DeleteByEmployeeID(obj.EmployeeID)
    prvGXEmployeeManualAdjustmentsRL1.DeleteByEmployeeID(obj.EmployeeID)
    prvGXEmployeeRL1Numbers.DeleteByEmployeeID(obj.EmployeeID)
    Return DeleteByKey(obj.EmployeeID)
  End Function

  ''' <summary>
  ''' Loads the matching employees first and then deletes each one through Delete, so every related
  ''' table is cleared per employee. The per-employee results are summed; for example, three matches
  ''' each returning 1 give 3. An empty strWhere matches every employee.
  ''' </summary>
  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    Dim intResult As Integer
    For Each obj As clsGXEmployees In GetList(strWhere, "")
      intResult += Delete(obj)
    Next
    Return intResult
  End Function

  ''' <summary>
  ''' Runs the per-employee cascade for every row in the table rather than issuing a single DELETE
  ''' statement.
  ''' </summary>
  Public Shared Function DeleteAll() As Integer
    Return DeleteWhere("")
  End Function

#End Region

#Region "Foreign Key Logic"

#Region "VacationPayExpenseAccountID"

  ''' <summary>
  ''' Every query in this region quotes the account ID with DbStringFK, the same rendering Insert
  ''' and Update use when they write the column.
  ''' </summary>
  Public Overloads Shared Function CountByVacationPayExpenseAccountID(strVacationPayExpenseAccountID As String) As Integer
    Return glbConnections.Connection.Count("[Employees]", "[VacationPayExpenseAccountID] = " & utlData.DbStringFK(strVacationPayExpenseAccountID))
  End Function

  Public Overloads Shared Function GetListByVacationPayExpenseAccountID(strVacationPayExpenseAccountID As String) As List(Of clsGXEmployees)
    Return GetList("[VacationPayExpenseAccountID] = " & utlData.DbStringFK(strVacationPayExpenseAccountID), "")
  End Function

  Public Overloads Shared Function GetDictionaryByVacationPayExpenseAccountID(strVacationPayExpenseAccountID As String) As Dictionary(Of String, clsGXEmployees)
    Return GetDictionary("[VacationPayExpenseAccountID] = " & utlData.DbStringFK(strVacationPayExpenseAccountID), "")
  End Function

  ''' <summary>
  ''' Deleting by account goes through DeleteWhere, so each matching employee's related rows are
  ''' removed as well.
  ''' </summary>
  Public Overloads Shared Function DeleteByVacationPayExpenseAccountID(strVacationPayExpenseAccountID As String) As Integer
    Return DeleteWhere("[VacationPayExpenseAccountID] = " & utlData.DbStringFK(strVacationPayExpenseAccountID))
  End Function

#End Region

#End Region

#Region "Custom Methods"

  ''' <summary>
  ''' Joins each rendered ID with commas into an IN list. For IDs a and b the filter reads
  ''' EmployeeID IN (a, b) with each value in DbString form. An empty list returns an empty result
  ''' without querying, which avoids the SQL error an empty IN () would cause. Results are sorted by
  ''' first name, then last name.
  ''' </summary>
  Public Shared Function GetListByKeyList(lstEmployeeIDs As List(Of String)) As List(Of clsGXEmployees)
    Dim strSelect As String
    Dim strWhere As String = String.Empty
    strSelect = "EmployeeID IN ("
    For Each strId As String In lstEmployeeIDs
      If strWhere = String.Empty Then
        strWhere = utlData.DbString(strId)
      Else
        strWhere &= "," & utlData.DbString(strId)
      End If
    Next
    If strWhere = String.Empty Then Return New List(Of clsGXEmployees)
    strSelect &= strWhere & ")"
    Return GetList(strSelect, "FirstName,LastName")
  End Function

  ''' <summary>
  ''' Matches on exact first and last name only. An employee already saved in the table matches
  ''' itself, so callers checking an existing record will get True.
  ''' </summary>
  Public Shared Function PossibleDuplicateExists(ByVal obj As clsGXEmployees) As Boolean
    Dim strWhere As String = String.Empty
    strWhere &= "FirstName = " & utlData.DbString(obj.FirstName)
    strWhere &= " AND LastName = " & utlData.DbString(obj.LastName)
    Return Count(strWhere) > 0
  End Function

  ''' <summary>
  ''' Sums AccruedAdvances across every employee regardless of status, with the single value read
  ''' through GetItemDecimal.
  ''' </summary>
  Public Shared Function GetAccruedAdvancesAll() As Decimal
    Dim strSql As String = "SELECT SUM(AccruedAdvances) As Amt FROM Employees"
    Return glbConnections.Connection.GetItemDecimal(strSql)
  End Function

  ''' <summary>
  ''' Sums AccruedVacationPay across every employee regardless of status, in the same way as the
  ''' advances total.
  ''' </summary>
  Public Shared Function GetAccruedVacationPayAll() As Decimal
    Dim strSql As String = "SELECT SUM(AccruedVacationPay) AS Amt FROM Employees"
    Return glbConnections.Connection.GetItemDecimal(strSql)
  End Function

  ''' <summary>
  ''' Despite the name, this returns a Boolean that is True when the employee with this EmployeeID
  ''' has a non-zero AccruedAdvances value, whether positive or negative.
  ''' </summary>
  Public Shared Function CountAccuredAdvancesByEmpNo(ByVal strEmployeeID As String) As Boolean
    Dim intCount As Integer
    intCount = Count("EmployeeID = " & utlData.DbString(strEmployeeID) & " AND AccruedAdvances <> 0")
    Return intCount > 0
  End Function

  ''' <summary>
  ''' Returns True when the employee with this EmployeeID has a non-zero AccruedVacationPay value,
  ''' whether positive or negative.
  ''' </summary>
  Public Shared Function CountAccuredVacationByEmpNo(ByVal strEmployeeID As String) As Boolean
    Dim intCount As Integer
    intCount = Count("EmployeeID = " & utlData.DbString(strEmployeeID) & " AND AccruedVacationPay <> 0")
    Return intCount > 0
  End Function

  Public Shared Function GetListAllSortedByName() As List(Of clsGXEmployees)
    Return GetList("", "LastName, FirstName")
  End Function

  ''' <summary>
  ''' Returns only employees whose Status is 'A', the same code GetEmployeeWhereClause uses for
  ''' blnActive, sorted by last name and then first name.
  ''' </summary>
  Public Shared Function GetListByPayCycle(strPayCycle As String) As List(Of clsGXEmployees)
    Return GetList("PayCycle = " & utlData.DbString(strPayCycle) & " AND Status = " & utlData.DbString("A"), "LastName, FirstName")
  End Function

  ''' <summary>
  ''' Selects employees who have at least one cheque in PayCheques with a ChequeDate in strYear and
  ''' Posted set to True. The optional TaxTable condition is added inside that subquery rather than
  ''' to the outer Employees filter.
  ''' </summary>
  Public Shared Function GetArrayListByYearTaxTableWithPostedCheques(strYear As String, Optional strTaxTable As String = "") As ArrayList
    Dim strWhere As String
    strWhere = "EmployeeID IN ("
    strWhere &= " SELECT EmployeeID From PayCheques WHERE DATEPART(year,ChequeDate) = " & utlData.DbString(strYear)
    strWhere &= " AND [Posted] = " & utlData.DbString(True)
    If strTaxTable <> String.Empty Then
      strWhere &= " AND TaxTable = " & utlData.DbString(strTaxTable)
    End If
    strWhere &= ")"
    Return GetArrayList(strWhere, "LastName, FirstName")
  End Function

  ''' <summary>
  ''' Takes the highest numeric EmployeeNumber and adds one, skipping any value that IsNumeric
  ''' rejects. For example, the numbers "7", "12" and "A3" give 13, and an empty table gives 1.
  ''' </summary>
  Public Shared Function GetNextEmployeeNumber() As Integer
    Dim intNumber As Integer
    Dim lst As List(Of String)
    Dim str As String
    intNumber = 0
    lst = glbConnections.Connection.GetList(Of String)("SELECT [EmployeeNumber] FROM [Employees]", 0)
    For Each str In lst
      If IsNumeric(str) Then
        If CInt(str) > intNumber Then
          intNumber = CInt(str)
        End If
      End If
    Next
    intNumber = intNumber + 1
    Return intNumber
  End Function

  ''' <summary>
  ''' TOP(1) with no ORDER BY returns the account from whichever row the database reads first, so
  ''' the value is not tied to any particular employee.
  ''' </summary>
  Public Shared Function GetDefaultVacationExpAcctId() As String
    Return glbConnections.Connection.GetItemString("SELECT TOP(1) VacationPayExpenseAccountID FROM Employees")
  End Function

  ''' <summary>
  ''' Joins the selected status tests with OR; for example, active plus terminated gives "(Status =
  ''' 'A') OR (Status = 'T')". With no flags set the result is empty, so GetList applies no filter
  ''' and returns every employee. The OR chain is not wrapped as a whole, so a caller combining it
  ''' with an AND needs to add outer parentheses.
  ''' </summary>
  Public Shared Function GetEmployeeWhereClause(blnActive As Boolean, blnLeave As Boolean, blnTerminated As Boolean) As String
    Dim strWhere As String = String.Empty
    If blnActive Then strWhere = "(Status = 'A')"
    If blnLeave Then
      If Len(strWhere) = 0 Then
        strWhere = "(Status = 'L')"
      Else
        strWhere &= " OR (Status = 'L')"
      End If
    End If
    If blnTerminated Then
      If Len(strWhere) = 0 Then
        strWhere = "(Status = 'T')"
      Else
        strWhere &= " OR (Status = 'T')"
      End If
    End If
    Return strWhere
  End Function

  ''' <summary>
  ''' Uses the same status filter to fetch the distinct Tag values as list items. No flags set means
  ''' tags from all employees are included.
  ''' </summary>
  Public Shared Function GetEmployeeTagsAsListItems(blnActive As Boolean, blnLeave As Boolean, blnTerminated As Boolean) As List(Of GARDENIA.AEListItemString)
    Dim strWhere As String
    strWhere = GetEmployeeWhereClause(blnActive, blnLeave, blnTerminated)
    Return glbConnections.Connection.GetUniqueAsListItems("[Employees]", "[Tag]", strWhere)
  End Function

  ''' <summary>
  ''' Sorts by last name and then first name, with the status filter from GetEmployeeWhereClause.
  ''' </summary>
  Public Shared Function GetEmployeesByStatusOrderByName(blnActive As Boolean, blnLeave As Boolean, blnTerminated As Boolean) As List(Of clsGXEmployees)
    Dim strWhere As String = GetEmployeeWhereClause(blnActive, blnLeave, blnTerminated)
    Return GetList(strWhere, "[LastName], [FirstName]")
  End Function

  ''' <summary>
  ''' Uses the same status filter but sorts by the EmployeeNumber column as the database stores it.
  ''' </summary>
  Public Shared Function GetEmployeesByStatusOrderByNumber(blnActive As Boolean, blnLeave As Boolean, blnTerminated As Boolean) As List(Of clsGXEmployees)
    Dim strWhere As String = GetEmployeeWhereClause(blnActive, blnLeave, blnTerminated)
    Return GetList(strWhere, "[EmployeeNumber]")
  End Function

#End Region

End Class
