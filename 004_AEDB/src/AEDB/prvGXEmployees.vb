Namespace AEDB
''' <summary>
''' Encapsulates access to the Employees table.  
''' </summary>
''' <remarks>
''' Use the public access methods in this class to get and insert objects of clsEmployees.
''' </remarks>
Friend Class prvGXEmployees

#Region "Public Access Methods"
    ''' <summary>
    ''' Inserts a row into the Employees table based on the properties of the object.
    ''' </summary>
    ''' <returns>An integer indicating the number of rows affected by the insert.  
    ''' Normally returns 1 if the insert succeeds.</returns>
    Public Shared Function Insert(ByRef obj As clsGXEmployees) As Integer
        Dim intResult As Integer
        Dim strSQL As String

        ' The keys are filled in before the SQL is built, because the VALUES list reads them
        ' below. Because obj is ByRef, the caller's object keeps the generated RowID and
        ' EmployeeID afterwards.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.EmployeeID = String.Empty Then obj.EmployeeID = glbConnections.Connection.GetGuid()

        ' The 34 column names must stay in the same order as the 34 values below, because SQL
        ' pairs them by position only.
        strSQL = "INSERT INTO [Employees] ("
        strSQL &= "[RowID],"
        strSQL &= "[EmployeeID],"
        strSQL &= "[EmployeeNumber],"
        strSQL &= "[Tag],"
        strSQL &= "[FirstName],"
        strSQL &= "[MiddleInitial],"
        strSQL &= "[LastName],"
        strSQL &= "[Address1],"
        strSQL &= "[Address2],"
        strSQL &= "[City],"
        strSQL &= "[Province],"
        strSQL &= "[PostalCode],"
        strSQL &= "[PhoneNumber],"
        strSQL &= "[FaxNumber],"
        strSQL &= "[SIN],"
        strSQL &= "[SINExpiryDate],"
        strSQL &= "[UseDefaultDeductionAmounts],"
        strSQL &= "[DateOfBirth],"
        strSQL &= "[DateHired],"
        strSQL &= "[DateTerminated],"
        strSQL &= "[TaxTable],"
        strSQL &= "[PayCycle],"
        strSQL &= "[Status],"
        strSQL &= "[RetainVacationPay],"
        strSQL &= "[AccruedVacationPay],"
        strSQL &= "[VacationPayExpenseAccountID],"
        strSQL &= "[VacationOnVacationPay],"
        strSQL &= "[AccruedAdvances],"
        strSQL &= "[TD1ClaimProvincial],"
        strSQL &= "[TD1ClaimFederal],"
        strSQL &= "[RL1Number],"
        strSQL &= "[RL1BoxOSource],"
        strSQL &= "[RPPRegistrationNumber],"
        strSQL &= "[WCBRate]) VALUES ("
        strSQL &= utlData.DbString(obj.RowID) & ","
        strSQL &= utlData.DbString(obj.EmployeeID) & ","
        strSQL &= utlData.DbString(obj.EmployeeNumber) & ","
        strSQL &= utlData.DbString(obj.Tag) & ","
        strSQL &= utlData.DbString(obj.FirstName) & ","
        strSQL &= utlData.DbString(obj.MiddleInitial) & ","
        strSQL &= utlData.DbString(obj.LastName) & ","
        strSQL &= utlData.DbString(obj.Address1) & ","
        strSQL &= utlData.DbString(obj.Address2) & ","
        strSQL &= utlData.DbString(obj.City) & ","
        strSQL &= utlData.DbString(obj.Province) & ","
        strSQL &= utlData.DbString(obj.PostalCode) & ","
        strSQL &= utlData.DbString(obj.PhoneNumber) & ","
        strSQL &= utlData.DbString(obj.FaxNumber) & ","
        strSQL &= utlData.DbString(obj.SIN) & ","
        strSQL &= utlData.DbString(obj.SINExpiryDate) & ","
        strSQL &= utlData.DbString(obj.UseDefaultDeductionAmounts) & ","
        strSQL &= utlData.DbString(obj.DateOfBirth) & ","
        strSQL &= utlData.DbString(obj.DateHired) & ","
        strSQL &= utlData.DbString(obj.DateTerminated) & ","
        strSQL &= utlData.DbString(obj.TaxTable) & ","
        strSQL &= utlData.DbString(obj.PayCycle) & ","
        strSQL &= utlData.DbString(obj.Status) & ","
        strSQL &= utlData.DbString(obj.RetainVacationPay) & ","
        strSQL &= utlData.DbString(obj.AccruedVacationPay) & ","
        ' VacationPayExpenseAccountID is the only column written through DbStringFK. The
        ' ByVacationPayExpenseAccountID lookups below build their filters with the same helper.
        strSQL &= utlData.DbStringFK(obj.VacationPayExpenseAccountID) & ","
        strSQL &= utlData.DbString(obj.VacationOnVacationPay) & ","
        strSQL &= utlData.DbString(obj.AccruedAdvances) & ","
        strSQL &= utlData.DbString(obj.TD1ClaimProvincial) & ","
        strSQL &= utlData.DbString(obj.TD1ClaimFederal) & ","
        strSQL &= utlData.DbString(obj.RL1Number) & ","
        strSQL &= utlData.DbString(obj.RL1BoxOSource) & ","
        strSQL &= utlData.DbString(obj.RPPRegistrationNumber) & ","
        strSQL &= utlData.DbString(obj.WCBRate) & ");"

        intResult = glbConnections.Connection.Execute(strSQL)
        Insert = intResult

    End Function
    ''' <summary>
    ''' Updates a row in the Employees table with the values from the object.
    ''' </summary>
    ''' <returns>An integer indicating the number of rows affected by the update.  This should always be 1.</returns>
    Public Shared Function Update(ByRef obj As clsGXEmployees) As Integer
        Dim strSQL As String
        Dim intResult As Integer

        ' RowID and EmployeeID are never written here. EmployeeID selects the row through
        ' GetPkWhereClause, so an object whose EmployeeID was changed, or never inserted, updates
        ' 0 rows.
        strSQL = "UPDATE [Employees] SET "
        strSQL &= "[EmployeeNumber] = " & utlData.DbString(obj.EmployeeNumber) & ","
        strSQL &= "[Tag] = " & utlData.DbString(obj.Tag) & ","
        strSQL &= "[FirstName] = " & utlData.DbString(obj.FirstName) & ","
        strSQL &= "[MiddleInitial] = " & utlData.DbString(obj.MiddleInitial) & ","
        strSQL &= "[LastName] = " & utlData.DbString(obj.LastName) & ","
        strSQL &= "[Address1] = " & utlData.DbString(obj.Address1) & ","
        strSQL &= "[Address2] = " & utlData.DbString(obj.Address2) & ","
        strSQL &= "[City] = " & utlData.DbString(obj.City) & ","
        strSQL &= "[Province] = " & utlData.DbString(obj.Province) & ","
        strSQL &= "[PostalCode] = " & utlData.DbString(obj.PostalCode) & ","
        strSQL &= "[PhoneNumber] = " & utlData.DbString(obj.PhoneNumber) & ","
        strSQL &= "[FaxNumber] = " & utlData.DbString(obj.FaxNumber) & ","
        strSQL &= "[SIN] = " & utlData.DbString(obj.SIN) & ","
        strSQL &= "[SINExpiryDate] = " & utlData.DbString(obj.SINExpiryDate) & ","
        strSQL &= "[UseDefaultDeductionAmounts] = " & utlData.DbString(obj.UseDefaultDeductionAmounts) & ","
        strSQL &= "[DateOfBirth] = " & utlData.DbString(obj.DateOfBirth) & ","
        strSQL &= "[DateHired] = " & utlData.DbString(obj.DateHired) & ","
        strSQL &= "[DateTerminated] = " & utlData.DbString(obj.DateTerminated) & ","
        strSQL &= "[TaxTable] = " & utlData.DbString(obj.TaxTable) & ","
        strSQL &= "[PayCycle] = " & utlData.DbString(obj.PayCycle) & ","
        strSQL &= "[Status] = " & utlData.DbString(obj.Status) & ","
        strSQL &= "[RetainVacationPay] = " & utlData.DbString(obj.RetainVacationPay) & ","
        strSQL &= "[AccruedVacationPay] = " & utlData.DbString(obj.AccruedVacationPay) & ","
        ' This uses the same DbStringFK formatting as Insert for this column.
        strSQL &= "[VacationPayExpenseAccountID] = " & utlData.DbStringFK(obj.VacationPayExpenseAccountID) & ","
        strSQL &= "[VacationOnVacationPay] = " & utlData.DbString(obj.VacationOnVacationPay) & ","
        strSQL &= "[AccruedAdvances] = " & utlData.DbString(obj.AccruedAdvances) & ","
        strSQL &= "[TD1ClaimProvincial] = " & utlData.DbString(obj.TD1ClaimProvincial) & ","
        strSQL &= "[TD1ClaimFederal] = " & utlData.DbString(obj.TD1ClaimFederal) & ","
        strSQL &= "[RL1Number] = " & utlData.DbString(obj.RL1Number) & ","
        strSQL &= "[RL1BoxOSource] = " & utlData.DbString(obj.RL1BoxOSource) & ","
        strSQL &= "[RPPRegistrationNumber] = " & utlData.DbString(obj.RPPRegistrationNumber) & ","
        strSQL &= "[WCBRate] = " & utlData.DbString(obj.WCBRate)
        strSQL &= GetPkWhereClause(obj)

        intResult = glbConnections.Connection.Execute(strSQL)
        Update = intResult

    End Function
    ''' <summary>
    ''' Returns a string containing a SELECT query for Employees limited to the given number of rows.
    ''' </summary>
    ''' <param name="strWhere">Where clause for the SELECT query.  Do not start with the word "WHERE".
    ''' Example: "CustomerType = 'Inv'"</param>
    ''' <param name="strOrderBy">Indicates the field or fields that the results will be ordered by.
    ''' Do not start with the words "ORDER BY".
    ''' Example: "CustomerName"</param>
    ''' <param name="intRows">Integer that specifies the number of rows to return</param>
    Private Shared Function GetSelectString(ByVal strWhere As String,
                                   ByVal strOrderBy As String,
                                   ByVal intRows As Integer) As String
        Dim strSQL As String
        strSQL = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops the leading "SELECT " (six letters and a space) from the two-argument
        ' result, so that query must keep starting with exactly "SELECT ". The result is "SELECT
        ' TOP(" plus the row count plus ") [RowID], ...", with the WHERE and ORDER BY text kept.
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        GetSelectString = strSQL
    End Function
    ''' <summary>
    ''' Returns a string containing a valid SELECT query for Employees.  
    ''' </summary>
    ''' <returns>Returns a string containing a valid SELECT query for Employees.  
    ''' Used by the Get... methods.</returns>
    ''' <remarks>The caller can set the where and order by clauses by
    ''' passing a string to the parameters.</remarks>
    Private Shared Function GetSelectString(ByVal strWhere As String,
                                  ByVal strOrderBy As String) As String
        Dim strSQL As String

        ' This column order is what MapToObject relies on: RowID is ordinal 0 and WCBRate is
        ' ordinal 33. Adding, removing or reordering a column here means renumbering the MapValue
        ' calls to match.
        strSQL = "SELECT "
        strSQL &= "[RowID], "
        strSQL &= "[EmployeeID], "
        strSQL &= "[EmployeeNumber], "
        strSQL &= "[Tag], "
        strSQL &= "[FirstName], "
        strSQL &= "[MiddleInitial], "
        strSQL &= "[LastName], "
        strSQL &= "[Address1], "
        strSQL &= "[Address2], "
        strSQL &= "[City], "
        strSQL &= "[Province], "
        strSQL &= "[PostalCode], "
        strSQL &= "[PhoneNumber], "
        strSQL &= "[FaxNumber], "
        strSQL &= "[SIN], "
        strSQL &= "[SINExpiryDate], "
        strSQL &= "[UseDefaultDeductionAmounts], "
        strSQL &= "[DateOfBirth], "
        strSQL &= "[DateHired], "
        strSQL &= "[DateTerminated], "
        strSQL &= "[TaxTable], "
        strSQL &= "[PayCycle], "
        strSQL &= "[Status], "
        strSQL &= "[RetainVacationPay], "
        strSQL &= "[AccruedVacationPay], "
        strSQL &= "[VacationPayExpenseAccountID], "
        strSQL &= "[VacationOnVacationPay], "
        strSQL &= "[AccruedAdvances], "
        strSQL &= "[TD1ClaimProvincial], "
        strSQL &= "[TD1ClaimFederal], "
        strSQL &= "[RL1Number], "
        strSQL &= "[RL1BoxOSource], "
        strSQL &= "[RPPRegistrationNumber], "
        strSQL &= "[WCBRate] "
        strSQL &= "FROM [Employees]"

        ' Len returns 0 for both Nothing and an empty string, so either one leaves out the clause.
        ' Both strings are appended exactly as given, so any values inside them must already be
        ' formatted, as Exists does with utlData.DbString.
        If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy

        GetSelectString = strSQL

    End Function
    ''' <summary>
    ''' Indicates whether an Employees row with the given EmployeeID exists.
    ''' </summary>
    ''' <param name="strEmployeeID">The EmployeeID to look for.</param>
    ''' <returns>True if the row exists, False otherwise.</returns>
    Public Shared Function Exists(ByVal strEmployeeID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[EmployeeID] = " & utlData.DbString(strEmployeeID)
        ' Exists matches on EmployeeID as GetByKey does, but unlike GetByKey it still queries when
        ' the ID is empty.
        Exists = (Count(strWhere) > 0)
    End Function
    ''' <summary>
    ''' Counts the Employees objects in the database that match the conditions.
    ''' </summary>
    ''' <param name="strWhere">SQL Where clause.  Do not include the Where keyword.</param>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        ' An empty strWhere counts every row, which CountAll relies on.
        Return glbConnections.Connection.Count("[Employees]", strWhere)
    End Function
    ''' <summary>
    ''' Returns a string that identifies this row uniquely.  Can be used in WHERE clause of queries, or the
    ''' sort clause of a listbox.
    ''' </summary>
    ''' <param name="obj">The Employees object to use when constructing the WHERE clause.</param>
    ''' <returns>A string containing a WHERE clause that identifies this row in the table.</returns>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEmployees) As String
        Dim strWhere As String

        ' The clause starts with a space because Update appends it straight after the last SET
        ' value.
        strWhere = " WHERE "
        ' The row is found by EmployeeID only. RowID, though also filled in by Insert, plays no
        ' part in locating the row.
        strWhere &= "[EmployeeID] = " & utlData.DbString(obj.EmployeeID)

        GetPkWhereClause = strWhere

    End Function
    ''' <summary>
    ''' Returns a clsDbReader object that can be used to read a collection of Employees objects from the database.
    ''' You must close the clsDBReader when you finish using it.
    ''' </summary>
    ''' <returns>An open clsDbReader object.  Call the Close method after using this object.</returns>
    ''' <param name="strWhere">Where clause for the SELECT query.  Do not start with the word "WHERE".
    ''' Example: "CustomerType = 'Inv'"</param>
    ''' <param name="strOrderBy">Indicates the field or fields that the results will be ordered by.
    ''' Do not start with the words "ORDER BY".
    ''' Example: "CustomerName"</param>
    ''' <remarks>Use this function from outside the framework when you need to retrieve a user-defined collection of 
    ''' Employees objects.</remarks>
    Public Shared Function GetDataReader(ByVal strWhere As String,
                                   ByVal strOrderBy As String) As clsDbReader
        ' The caller owns the returned reader and must Close it.
        GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function
    ''' <summary>
    ''' Returns a clsDbReader object that can be used to read a collection of Employees objects from the database.
    ''' You must close the clsDBReader when you finish using it.
    ''' </summary>
    ''' <returns>An open clsDbReader object.  Call the Close method after using this object.</returns>
    ''' <param name="strWhere">Where clause for the SELECT query.  Do not start with the word "WHERE".
    ''' Example: "CustomerType = 'Inv'"</param>
    ''' <param name="strOrderBy">Indicates the field or fields that the results will be ordered by.
    ''' Do not start with the words "ORDER BY".
    ''' Example: "CustomerName"</param>
    ''' <param name="intRows">Limits the number of return rows to intRows</param>
    ''' <remarks>Use this function from outside the framework when you need to retrieve a user-defined collection of 
    ''' Employees objects.</remarks>
    Public Shared Function GetDataReader(ByVal strWhere As String,
                                   ByVal strOrderBy As String,
                                   ByVal intRows As Integer) As clsDbReader
        ' The caller owns the returned reader and must Close it. The row limit is applied through
        ' the TOP form of the query.
        GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function
    ''' <summary>
    ''' Returns a DataSet (ADO.Net) object containing a collection of Employees objects.
    ''' </summary>
    ''' <returns>A DataSet (ADO.Net).  The caller is responsible for closing the DataSet after using it.</returns>
    ''' <param name="strWhere">Where clause for the SELECT query.  Do not start with the word "WHERE".
    ''' Example: "CustomerType = 'Inv'"</param>
    ''' <param name="strOrderBy">Indicates the field or fields that the results will be ordered by.
    ''' Do not start with the words "Order By".
    ''' Example: "CustomerName"</param>
    ''' <remarks>Use this method when you need to retrieve a collection of Employees objects as a DataSet, 
    ''' typically to bind the data to some type of data-bound UI control.</remarks>
    Public Shared Function GetDataSet(ByVal strWhere As String,
                                   ByVal strOrderBy As String) As DataSet
        GetDataSet = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function
    ''' <summary>
    ''' Maps the data from a database reader object to a clsEmployees object in
    ''' this application framework.
    ''' </summary>
    ''' <param name="rdr">A database reader object.</param>
    ''' <returns>A clsEmployees object containing the data in the database reader object.</returns>
    ''' <remarks>This method does not read the values from the database reader.  You must call
    ''' the reader.Read() method before calling this function.</remarks>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEmployees
        Dim obj As New clsGXEmployees

        ' The ordinals 0 to 33 follow the SELECT list in GetSelectString, not column names, so the
        ' two lists must change together.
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
        rdr.MapValue(obj.UseDefaultDeductionAmounts, 16)
        rdr.MapValue(obj.DateOfBirth, 17)
        rdr.MapValue(obj.DateHired, 18)
        rdr.MapValue(obj.DateTerminated, 19)
        rdr.MapValue(obj.TaxTable, 20)
        rdr.MapValue(obj.PayCycle, 21)
        rdr.MapValue(obj.Status, 22)
        rdr.MapValue(obj.RetainVacationPay, 23)
        rdr.MapValue(obj.AccruedVacationPay, 24)
        rdr.MapValue(obj.VacationPayExpenseAccountID, 25)
        rdr.MapValue(obj.VacationOnVacationPay, 26)
        rdr.MapValue(obj.AccruedAdvances, 27)
        rdr.MapValue(obj.TD1ClaimProvincial, 28)
        rdr.MapValue(obj.TD1ClaimFederal, 29)
        rdr.MapValue(obj.RL1Number, 30)
        rdr.MapValue(obj.RL1BoxOSource, 31)
        rdr.MapValue(obj.RPPRegistrationNumber, 32)
        rdr.MapValue(obj.WCBRate, 33)

        MapToObject = obj

    End Function
    ''' <summary>
    ''' Checks the required fields and inserts the object to the database, returning the object.
    ''' </summary>
    ''' <returns>Returns clsEmployees if record inserted, Nothing otherwise.</returns>
    ''' <remarks>This method can be used to immediately add a new table driven code (GX) object to 
    ''' the database without having to do error checking</remarks>
    Public Shared Function QuickInsert(ByRef obj As clsGXEmployees) As clsGXEmployees
        ' Validation runs before Insert, so it sees RowID and EmployeeID as the caller left them,
        ' possibly empty. Nothing is returned both for an invalid object and for an insert that
        ' affected no rows.
        If obj.IsValidForInsertUpdateGen() = False Then Return Nothing
        ' On success the same object is returned, now holding the keys that Insert generated.
        If Insert(obj) > 0 Then Return obj
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns a hashtable containing a collection of Employees objects.
    ''' </summary>
    ''' <returns>A hashtable containing a collection of Employees objects.</returns>
    ''' <param name="strWhere">Where clause for the SELECT query.  Do not start with the word "WHERE".
    ''' Example: "CustomerType = 'Inv'"</param>
    ''' <param name="strOrderBy">Indicates the field or fields that the results will be ordered by.
    ''' Do not start with the words "Order By".
    ''' Example: "CustomerName"</param>
    ''' <remarks>Use this method when you need to retrieve a collection of Employees objects as a hashtable.</remarks>
    Public Shared Function GetHashTable(ByVal strWhere As String,
                                   ByVal strOrderBy As String) As System.Collections.Hashtable
        Dim ht As New System.Collections.Hashtable
        Dim obj As clsGXEmployees
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            ' Hashtable.Add throws if two rows give the same GetListKey, so that key must be
            ' unique within the selected rows.
            ht.Add(obj.GetListKey(), obj)
        Loop
        rdr.Close()

        GetHashTable = ht
    End Function
    ''' <summary>
    ''' Returns an arraylist containing a collection of Employees objects.
    ''' </summary>
    ''' <returns>An arraylist containing a collection of Employees objects.</returns>
    ''' <param name="strWhere">Where clause for the SELECT query.  Do not start with the word "WHERE".
    ''' Example: "CustomerType = 'Inv'"</param>
    ''' <param name="strOrderBy">Indicates the field or fields that the results will be ordered by.
    ''' Do not start with the words "Order By".
    ''' Example: "CustomerName"</param>
    ''' <remarks>Use this method when you need a ArrayList containing a collection of Employees objects.</remarks>
    Public Shared Function GetArrayList(ByVal strWhere As String,
                                   ByVal strOrderBy As String) As System.Collections.ArrayList
        Dim AL As New System.Collections.ArrayList
        Dim obj As clsGXEmployees
        'open the data reader
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)
        'load each object into the arraylist as it's read
        Do While rdr.Read
            obj = MapToObject(rdr)
            AL.Add(obj)
        Loop
        'close the reader
        rdr.Close()

        GetArrayList = AL
    End Function
    ''' <summary>
    ''' Returns a generic List containing a collection of Employees objects.
    ''' </summary>
    ''' <returns>A generic List containing a collection of Employees objects.</returns>
    ''' <param name="strWhere">Where clause for the SELECT query.  Do not start with the word "WHERE".
    ''' Example: "CustomerType = 'Inv'"</param>
    ''' <param name="strOrderBy">Indicates the field or fields that the results will be ordered by.
    ''' Do not start with the words "Order By".
    ''' Example: "CustomerName"</param>
    ''' <remarks>Use this method when you need a generic List containing a collection of Employees objects.</remarks>
    Public Shared Function GetList(ByVal strWhere As String,
                                   ByVal strOrderBy As String) As System.Collections.Generic.List(Of clsGXEmployees)
        Dim lst As New System.Collections.Generic.List(Of clsGXEmployees)
        'open the data reader
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)
        'load each object into the list as it's read
        Do While rdr.Read
            lst.Add(MapToObject(rdr))
        Loop
        'close the reader
        rdr.Close()

        GetList = lst
    End Function
    ''' <summary>
    ''' Returns a partial list of Employees objects.
    ''' </summary>
    ''' <returns>A List of Employees objects (clsEmployees).</returns>
    ''' <param name="strWhere">Where clause for the SELECT query.  Do not start with the word "WHERE".
    ''' Example: "CustomerType = 'Inv'"</param>
    ''' <param name="strOrderBy">Indicates the field or fields that the results will be ordered by.
    ''' Do not start with the words "Order By".
    ''' Example: "CustomerName"</param>
    ''' <param name="intRows">Indicates the number of rows to return</param>
    ''' <remarks>Use this method when you need a generic List containing a collection of Employees objects.</remarks>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As System.Collections.Generic.List(Of clsGXEmployees)
        Dim lst As New System.Collections.Generic.List(Of clsGXEmployees)
        'open the data reader
        Dim rdr As clsDbReader

        ' At most intRows rows are read. Without an ORDER BY, which rows those are is not fixed.
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        'load each object into the list as it's read
        Do While rdr.Read
            lst.Add(MapToObject(rdr))
        Loop
        'close the reader
        rdr.Close()

        GetTopList = lst
    End Function
    ''' <summary>
    ''' Returns a List of Employees objects (clsEmployees)
    ''' </summary>
    ''' <returns>A List of Employees objects (clsEmployees)</returns>
    Public Shared Function GetListAll() As System.Collections.Generic.List(Of clsGXEmployees)
        GetListAll = GetList("", "")
    End Function
    ''' <summary>
    ''' Returns a generic Dictionary containing a collection of Employees objects.
    ''' </summary>
    ''' <returns>A generic Dictionary containing a collection of Employees objects.</returns>
    ''' <param name="strWhere">Where clause for the SELECT query.  Do not start with the word "WHERE".
    ''' Example: "CustomerType = 'Inv'"</param>
    ''' <param name="strOrderBy">Indicates the field or fields that the results will be ordered by.
    ''' Do not start with the words "Order By".
    ''' Example: "CustomerName"</param>
    ''' <remarks>Use this method when you need a generic Dictionary containing a collection of Employees objects.</remarks>
    Public Shared Function GetDictionary(ByVal strWhere As String,
                                   ByVal strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, clsGXEmployees)
        Dim dic As New System.Collections.Generic.Dictionary(Of String, clsGXEmployees)
        Dim obj As clsGXEmployees
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            ' Dictionary.Add throws on a repeated GetListKey, so that key must be unique within
            ' the selected rows.
            dic.Add(obj.GetListKey(), obj)
        Loop
        rdr.Close()

        GetDictionary = dic
    End Function
    ''' <summary>
    ''' Returns a Dictionary (System.Collections.Generic.Dictionary(Of string, clsEmployees) 
    ''' for all objects.
    ''' </summary>
    ''' <returns>Returns System.Collections.Generic.Dictionary(Of string, clsEmployees)</returns>
    Public Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, clsGXEmployees)
        Return GetDictionary("", "")
    End Function
    ''' <summary>
    ''' Returns a count of all clsEmployees objects
    ''' </summary>
    ''' <returns>An integer representing the number of clsEmployees objects</returns>
    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function
    ''' <summary>
    ''' Returns a clsEmployees object for the given key.
    ''' </summary>
    ''' <returns>Returns clsEmployees.  Nothing if the 
    ''' object is not found.</returns>
    Public Shared Function GetByKey(ByVal strEmployeeID As String) As clsGXEmployees
        Dim obj As clsGXEmployees = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        'get the where clause for the primary key
        If strEmployeeID = String.Empty Then
            Return Nothing
        Else
            strWhere = "[EmployeeID] = " & utlData.DbString(strEmployeeID)
        End If
        'open the reader
        rdr = GetDataReader(strWhere, "")
        'get the object
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        'return the object
        Return obj

    End Function
    ''' <summary>
    ''' Returns a clsEmployees object for the given employee number.
    ''' </summary>
    ''' <returns>Returns clsEmployees and Nothing if the 
    ''' object is not found.</returns>
    Public Shared Function GetByEmployeeNumber(ByVal strEmployeeNumber As String) As clsGXEmployees
        Dim obj As clsGXEmployees = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[EmployeeNumber] = " & utlData.DbString(strEmployeeNumber)

        rdr = GetDataReader(strWhere, "")

        ' EmployeeNumber is not the key and there is no ORDER BY. When several rows share a
        ' number, which one is returned is not fixed. An empty number is queried like any other
        ' value.
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEmployees
        Dim obj As clsGXEmployees = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[RowID] = " & utlData.DbString(strRowID)

        rdr = GetDataReader(strWhere, "")

        ' Nothing is returned when no row matches. If several rows match, the last one read wins.
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function
    ''' <summary>
    ''' Deletes a row from the Employees table by its primary key.
    ''' </summary>
    ''' <returns>An integer indicating the number of rows affected by the delete.  
    ''' Normally returns 1, indicating that one row was deleted.</returns>
    Private Shared Function DeleteByKey(ByVal strEmployeeID As String) As Integer
        Dim strSQL As String
        Dim intResult As Integer

        strSQL = "DELETE FROM [Employees] WHERE "
        strSQL &= "[EmployeeID] = " & utlData.DbString(strEmployeeID)

        intResult = glbConnections.Connection.Execute(strSQL)
        DeleteByKey = intResult

    End Function
    ''' <summary>
    ''' Deletes a row from the Employees table by its primary key.
    ''' </summary>
    ''' <returns>An integer indicating the number of rows affected by the delete.  
    ''' Normally returns 1, indicating that one row was deleted.</returns>
    ''' <remarks>Will also delete all associated child data</remarks>
    Public Shared Function Delete(ByRef obj As clsGXEmployees) As Integer
        'delete any clsEmployeeBenefits objects
        prvGXEmployeeBenefits.DeleteByEmployeeID(obj.EmployeeID)
        'delete any clsEmployeeDeductions objects
        prvGXEmployeeDeductions.DeleteByEmployeeID(obj.EmployeeID)
        'delete any clsEmployeePayTypes objects
        prvGXEmployeePayTypes.DeleteByEmployeeID(obj.EmployeeID)
        'delete this object
        Delete = DeleteByKey(obj.EmployeeID)
    End Function
    ''' <summary>
    ''' Deletes object from database based on a "where" clause.
    ''' </summary>
    ''' <param name="strWhere">String - the where clause</param>
    ''' <returns>Integer - number of rows deleted</returns>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim intResult As Integer

        ' Each match goes through Delete, so its benefits, deductions and pay types are removed
        ' along with the Employees row. GetList has already read everything and closed its reader
        ' before the first delete runs. An empty strWhere matches every employee, which DeleteAll
        ' relies on.
        For Each obj As clsGXEmployees In GetList(strWhere, "")
            ' Delete returns only the Employees rows it removed, so child rows are not counted in
            ' this total.
            intResult += Delete(obj)
        Next

        Return intResult
    End Function
    ''' <summary>
    ''' Deletes all objects from database.
    ''' </summary>
    ''' <returns>Integer - number of rows deleted</returns>
    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function
    ''' <summary>
    ''' Counts the Employees objects for a given foreign key.
    ''' </summary>
    ''' <param name="strVacationPayExpenseAccountID">Value of the foreign key</param>
    ''' <returns>An integer containing the count.</returns>
    Public Shared Function CountByVacationPayExpenseAccountID(ByVal strVacationPayExpenseAccountID As String) As Integer
        CountByVacationPayExpenseAccountID = glbConnections.Connection.Count("[Employees]", "[VacationPayExpenseAccountID] = " & utlData.DbStringFK(strVacationPayExpenseAccountID))
    End Function
    ''' <summary>
    ''' Returns a List of clsEmployees objects 
    ''' for a given foreign key.
    ''' </summary>
    ''' <param name="strVacationPayExpenseAccountID">Value of the foreign key</param>
    ''' <returns>Returns a List(Of clsEmployees)</returns>
    Public Shared Function GetListByVacationPayExpenseAccountID(ByVal strVacationPayExpenseAccountID As String) As System.Collections.Generic.List(Of clsGXEmployees)
        ' The filter is formatted with DbStringFK, matching how Insert and Update store this
        ' column.
        GetListByVacationPayExpenseAccountID = GetList("[VacationPayExpenseAccountID] = " & utlData.DbStringFK(strVacationPayExpenseAccountID), "")
    End Function
    ''' <summary>
    ''' Returns a Dictionary(Of String, clsEmployees) 
    ''' for a given foreign key.
    ''' </summary>
    ''' <param name="strVacationPayExpenseAccountID">Value of the foreign key</param>
    ''' <returns>Returns a Dictionary(Of String, clsEmployees)</returns>
    Public Shared Function GetDictionaryByVacationPayExpenseAccountID(ByVal strVacationPayExpenseAccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXEmployees)
        GetDictionaryByVacationPayExpenseAccountID = GetDictionary("[VacationPayExpenseAccountID] = " & utlData.DbStringFK(strVacationPayExpenseAccountID), "")
    End Function
    ''' <summary>
    ''' Deletes Employees objects
    ''' for a given foreign key.
    ''' </summary>
    ''' <param name="strVacationPayExpenseAccountID">Value of the foreign key</param>
    ''' <returns>Integer - number of objects deleted</returns>
    Public Shared Function DeleteByVacationPayExpenseAccountID(ByVal strVacationPayExpenseAccountID As String) As Integer
        ' Deleting goes through DeleteWhere, so each matching employee's child rows are removed as
        ' well.
        Return DeleteWhere("[VacationPayExpenseAccountID] = " & utlData.DbStringFK(strVacationPayExpenseAccountID))
    End Function
    ''' <summary>
    ''' Returns a List(Of clsEmployees) for a List of EmployeeIDs.
    ''' </summary>
    ''' <returns>Returns List(Of clsEmployees)</returns>
    Public Shared Function GetListByKeyList(ByVal lstEmployeeIDs As List(Of String)) As List(Of clsGXEmployees)
        Dim strList As String = String.Empty
        ' This builds "EmployeeID IN (...)" with each ID formatted by DbString, putting a comma
        ' only before the second and later items. Results come back ordered by FirstName, LastName
        ' rather than in list order, and an ID listed twice still yields one row.
        Dim strSQL As String = "EmployeeID IN ("

        For Each strEmployeeID As String In lstEmployeeIDs
            If strList = String.Empty Then
                strList = utlData.DbString(strEmployeeID)
            Else
                strList &= "," & utlData.DbString(strEmployeeID)
            End If
        Next

        If strList = String.Empty Then Return New List(Of clsGXEmployees)

        strSQL &= strList & ")"

        Return GetList(strSQL, "FirstName,LastName")

    End Function
    Public Shared Function PossibleDuplicateExists(ByVal obj As clsGXEmployees) As Boolean
        Dim strWhere As String = String.Empty
        ' Only exact matches on both first and last name count. The object's own row is not
        ' excluded, so for an employee already saved this returns True.
        strWhere &= "FirstName = " & utlData.DbString(obj.FirstName)
        strWhere &= " AND LastName = " & utlData.DbString(obj.LastName)

        Return (Count(strWhere) > 0)

    End Function
    Public Shared Function GetAccruedAdvancesAll() As Decimal
        Return glbConnections.Connection.GetItemDecimal("SELECT SUM(AccruedAdvances) As Amt FROM Employees")
    End Function
    Public Shared Function GetAccruedVacationPayAll() As Decimal
        Return glbConnections.Connection.GetItemDecimal("SELECT SUM(AccruedVacationPay) AS Amt FROM Employees")
    End Function
    Public Shared Function CountAccuredAdvancesByEmpNo(strEmployeeID As String) As Boolean
        ' Despite the name, this takes an EmployeeID. It returns True when that employee's
        ' AccruedAdvances is non-zero, negative amounts included.
        Return Count("EmployeeID = " & utlData.DbString(strEmployeeID) & " AND AccruedAdvances <> 0") > 0
    End Function
    Public Shared Function CountAccuredVacationByEmpNo(strEmployeeID As String) As Boolean
        ' Despite the name, this takes an EmployeeID. It returns True when that employee's
        ' AccruedVacationPay is non-zero, negative amounts included.
        Return Count("EmployeeID = " & utlData.DbString(strEmployeeID) & " AND AccruedVacationPay <> 0") > 0
    End Function
    Public Shared Function GetListAllSortedByName() As List(Of clsGXEmployees)
        Return GetList("", "LastName, FirstName")
    End Function
    Public Shared Function GetArrayListQuebecByYear(strYear As String) As System.Collections.ArrayList
        ' CInt(Val(strYear)) leaves only an integer in the SQL text. Val("2x") gives 2, a string
        ' with no leading digits gives 0, and CInt rounds any fraction. An employee is listed only
        ' with TaxTable QC and at least one paycheque whose PayPeriodEndDate falls in that year.
        Return GetArrayList("TaxTable = " & utlData.DbString("QC") & " And employeeID in (select  EmployeeID From paycheques where datepart(year,PayPeriodEndDate) = " & CInt(Val(strYear)).ToString() & ")", "LastName, FirstName")
    End Function
    Public Shared Function GetListByPayCycle(strPayCycle As String) As List(Of clsGXEmployees)
        ' Only employees with Status "A" on the given pay cycle are returned.
        Return GetList("PayCycle = " & utlData.DbString(strPayCycle) & " AND Status = " & utlData.DbString("A"), "LastName, FirstName")
    End Function
    Public Shared Function GetArrayListByYear(strYear As String) As System.Collections.ArrayList
        ' The year is handled the same way as in the Quebec list, but there is no tax table
        ' filter.
        Return GetArrayList("employeeID in (select  EmployeeID From paycheques where datepart(year,PayPeriodEndDate) = " & CInt(Val(strYear)).ToString() & ")", "LastName, FirstName")
    End Function
#End Region
    ''' <summary>
    ''' Gets next available sequential employee number
    ''' </summary>
    Public Shared Function GetNextEmployeeNumber() As Integer
        Dim dMax As Integer = 0

        ' EmployeeNumber is text, so values that are not numeric are skipped. For example, "7",
        ' "12" and "X9" give a maximum of 12, so 13 is returned. With no numeric values at all,
        ' the result is 1.
        For Each sNumbr As String In glbConnections.Connection.GetList(Of String)("SELECT [EmployeeNumber] FROM [Employees]", 0)
            ' dMax starts at 0, so negative numbers never raise it. A numeric string outside the
            ' Integer range makes CInt throw an OverflowException.
            If IsNumeric(sNumbr) AndAlso CInt(sNumbr) > dMax Then
                dMax = CInt(sNumbr)
            End If
        Next

        ' The number is not reserved. It stays free only until some row using it is inserted.
        Return dMax + 1
    End Function

    Public Shared Function RL1NumberUnique(ByVal strEmployeeID As String, ByVal sRL1Number As String) As Boolean
        ' A blank RL1 number always counts as unique. Neither argument may be Nothing, since
        ' .Length is read directly.
        If sRL1Number.Length = 0 Then Return True
        ' With an empty EmployeeID every row is checked. Otherwise that employee's own row is
        ' excluded, so saving an unchanged number again passes.
        If strEmployeeID.Length = 0 Then
            Return glbConnections.Connection.Count("Employees", "(RL1Number = " & utlData.DbString(sRL1Number) & ")") = 0
        Else
            Return glbConnections.Connection.Count("Employees", "(RL1Number = " & utlData.DbString(sRL1Number) & ") AND (EmployeeID <> " & utlData.DbString(strEmployeeID) & ")") = 0
        End If
    End Function

    ''' <summary>
    ''' Returns the VacationPayExpenseAccountID of the first employee record.
    ''' This is typically used as the default value in the employee maintenance form.
    ''' </summary>
    Public Shared Function GetDefaultVacationExpAcctId() As String
        ' There is no ORDER BY, so which employee's row supplies the value is not fixed by this
        ' query.
        Return glbConnections.Connection.GetItemString("SELECT TOP(1) VacationPayExpenseAccountID FROM Employees")
    End Function
End Class
End Namespace
