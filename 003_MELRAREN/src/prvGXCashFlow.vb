''' <summary>
''' Data access for the [CashFlow] table, one row per fiscal year, account and section with twelve
''' monthly values. Every statement is built as a SQL string and run through
''' glbConnections.Connection. Unlike prvGXCCASchedule, inserts, updates and deletes here are not
''' recorded in the synchronization log.
''' </summary>
Friend Class prvGXCashFlow
    ''' <summary>
    ''' obj is ByRef and the generated ids are written back to it, so after the call the caller
    ''' holds the RowID and CashFlowID that were inserted. The return value is whatever
    ''' Connection.Execute returns.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXCashFlow) As Integer
        'Fill in a row id if it is not specified
        If obj.RowID = String.Empty Then
            ' The id is assigned to the object before the insert runs, so the object keeps the new
            ' id even if Execute then fails.
            obj.RowID = glbConnections.Connection.GetGuid
        End If
        'Fill in a cash flow id if it is not specified
        If obj.CashFlowID = String.Empty Then
            obj.CashFlowID = glbConnections.Connection.GetGuid
        End If

        Dim strSQL As String

        'Build the insert command
        strSQL = "INSERT INTO [CashFlow] ("
        ' The column list must stay in the same order as the values appended below. A column added
        ' here needs its value at the matching position.
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[CashFlowID],"
        strSQL = strSQL & "[FiscalYearID],"
        strSQL = strSQL & "[AccountID],"
        strSQL = strSQL & "[Section],"
        strSQL = strSQL & "[Jan],"
        strSQL = strSQL & "[Feb],"
        strSQL = strSQL & "[Mar],"
        strSQL = strSQL & "[Apr],"
        strSQL = strSQL & "[May],"
        strSQL = strSQL & "[Jun],"
        strSQL = strSQL & "[Jul],"
        strSQL = strSQL & "[Aug],"
        strSQL = strSQL & "[Sep],"
        strSQL = strSQL & "[Oct],"
        strSQL = strSQL & "[Nov],"
        strSQL = strSQL & "[Dec]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.CashFlowID) & ","
        ' Foreign key columns are formatted with DbStringFK and the other columns with DbString.
        ' Keep that pairing when adding a column.
        strSQL = strSQL & utlData.DbStringFK(obj.FiscalYearID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.AccountID) & ","
        strSQL = strSQL & utlData.DbString(obj.Section) & ","
        strSQL = strSQL & utlData.DbString(obj.Jan) & ","
        strSQL = strSQL & utlData.DbString(obj.Feb) & ","
        strSQL = strSQL & utlData.DbString(obj.Mar) & ","
        strSQL = strSQL & utlData.DbString(obj.Apr) & ","
        strSQL = strSQL & utlData.DbString(obj.May) & ","
        strSQL = strSQL & utlData.DbString(obj.Jun) & ","
        strSQL = strSQL & utlData.DbString(obj.Jul) & ","
        strSQL = strSQL & utlData.DbString(obj.Aug) & ","
        strSQL = strSQL & utlData.DbString(obj.Sep) & ","
        strSQL = strSQL & utlData.DbString(obj.Oct) & ","
        strSQL = strSQL & utlData.DbString(obj.Nov) & ","
        strSQL = strSQL & utlData.DbString(obj.Dec) & ");"

        ' Execute the insert command and return the result
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    ''' <summary>
    ''' RowID and CashFlowID are not in the SET list. The row is matched on CashFlowID alone, so
    ''' changing obj.RowID has no effect on the stored row.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXCashFlow) As Integer
        Dim strSQL As String

        'Build the update command
        strSQL = "UPDATE [CashFlow] SET "
        strSQL = strSQL & "[FiscalYearID] = " & utlData.DbStringFK(obj.FiscalYearID) & ","
        strSQL = strSQL & "[AccountID] = " & utlData.DbStringFK(obj.AccountID) & ","
        strSQL = strSQL & "[Section] = " & utlData.DbString(obj.Section) & ","
        strSQL = strSQL & "[Jan] = " & utlData.DbString(obj.Jan) & ","
        strSQL = strSQL & "[Feb] = " & utlData.DbString(obj.Feb) & ","
        strSQL = strSQL & "[Mar] = " & utlData.DbString(obj.Mar) & ","
        strSQL = strSQL & "[Apr] = " & utlData.DbString(obj.Apr) & ","
        strSQL = strSQL & "[May] = " & utlData.DbString(obj.May) & ","
        strSQL = strSQL & "[Jun] = " & utlData.DbString(obj.Jun) & ","
        strSQL = strSQL & "[Jul] = " & utlData.DbString(obj.Jul) & ","
        strSQL = strSQL & "[Aug] = " & utlData.DbString(obj.Aug) & ","
        strSQL = strSQL & "[Sep] = " & utlData.DbString(obj.Sep) & ","
        strSQL = strSQL & "[Oct] = " & utlData.DbString(obj.Oct) & ","
        strSQL = strSQL & "[Nov] = " & utlData.DbString(obj.Nov) & ","
        ' There is no trailing comma here because the WHERE clause is appended directly after this
        ' value.
        strSQL = strSQL & "[Dec] = " & utlData.DbString(obj.Dec)

        'Add the where clause
        strSQL = strSQL & GetPkWhereClause(obj)

        ' Execute the update command and return the result
        Return glbConnections.Connection.Execute(strSQL)
    End Function
    'This builds the Select statement command.  It is generic and depends only on
    'the where clause, order by clause and the row limit.
    Private Shared Function GetSelectString(ByVal strWhere As String,
                                            ByVal strOrderBy As String,
                                            ByVal intRows As Integer) As String

        'Create the select statement as 'TOP (n) Fields FROM...'
        Dim strSQL As String
        strSQL = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) removes the 7-character "SELECT " prefix produced by the other overload.
        ' For intRows = 5, "SELECT [RowID], ..." becomes "SELECT TOP(5) [RowID], ...". This breaks
        ' if that prefix ever changes.
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)

        'Return the command
        Return strSQL
    End Function

    'This builds the Select statement command.  It is generic and depends only on
    'the where clause and the order by clause.
    Private Shared Function GetSelectString(ByVal strWhere As String,
                                            ByVal strOrderBy As String) As String

        'Create the select statement
        Dim strSQL As String
        strSQL = "SELECT "
        ' The column order here fixes the ordinals read in MapToObject (RowID = 0 through Dec =
        ' 16). Reordering the columns means changing both places.
        strSQL = strSQL & "[RowID], [CashFlowID], [FiscalYearID], [AccountID], [Section], [Jan], [Feb], [Mar], [Apr], [May], [Jun], [Jul], [Aug], [Sep], [Oct], [Nov], [Dec] "
        strSQL = strSQL & "FROM [CashFlow]"

        'Add the where clause if necessary
        If Len(strWhere) > 0 Then
            strSQL = strSQL & " WHERE " & strWhere
        End If

        'Add the order by clause if necessary
        If Len(strOrderBy) > 0 Then
            strSQL = strSQL & " ORDER BY " & strOrderBy
        End If

        'Return the command
        Return strSQL
    End Function
    'This functions returns true if a row exists for the primary key
    Public Shared Function Exists(ByVal strCashFlowID As String) As Boolean
        Dim strMethodName As String
        strMethodName = String.Empty

        'Return true if exists
        Return Count("[CashFlowID] = " & utlData.DbString(strCashFlowID)) > 0
    End Function

    'This functions returns true if a row exists for the row id
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

        'Return true if count = 1
        Return glbConnections.Connection.Count("[CashFlow]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    'This function counts the number of rows depending on the where clause
    Public Shared Function Count(ByVal strWhere As String) As Integer
        ' strWhere is inserted into the SQL as-is, so callers must pass an already formatted
        ' condition such as "[AccountID] = " & utlData.DbStringFK(id).
        Return glbConnections.Connection.Count("[CashFlow]", strWhere)
    End Function

    'This function gets the primary key where clause name/value pairs
    'for use in functions that generate SQL
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXCashFlow) As String

        ' The leading space is required because this text is appended directly after the last SET
        ' value in Update. The primary key is CashFlowID only.
        Return " WHERE " &
            "[CashFlowID] = " & utlData.DbString(obj.CashFlowID)
    End Function
    'This function returns a data reader given the where clause and order by clause.
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        'Get a reader from the command and return it
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    'This function returns a data reader given the where clause, order by clause and row limit.
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        'Get a reader from the command and return it
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    'This function returns a Dataset given a where clause and order by clause
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        'Get and return the dataset
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function
    'This function maps the values in a data reader to a new object.
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCashFlow

        'Create a new object
        Dim obj As New clsGXCashFlow

        'Fill in the values from the data reader
        With rdr
            ' Each ordinal refers to the column position in GetSelectString. Any reader passed in
            ' must return the columns in that order.
            .MapValue(obj.RowID, 0)
            .MapValue(obj.CashFlowID, 1)
            .MapValue(obj.FiscalYearID, 2)
            .MapValue(obj.AccountID, 3)
            .MapValue(obj.Section, 4)
            .MapValue(obj.Jan, 5)
            .MapValue(obj.Feb, 6)
            .MapValue(obj.Mar, 7)
            .MapValue(obj.Apr, 8)
            .MapValue(obj.May, 9)
            .MapValue(obj.Jun, 10)
            .MapValue(obj.Jul, 11)
            .MapValue(obj.Aug, 12)
            .MapValue(obj.Sep, 13)
            .MapValue(obj.Oct, 14)
            .MapValue(obj.Nov, 15)
            .MapValue(obj.Dec, 16)
        End With

        'Return the object
        Return obj
    End Function

    'This function returns the object list as a hashtable
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Hashtable

        'Declare variables
        Dim rdr As clsDbReader
        Dim obj As clsGXCashFlow
        Dim ht As New System.Collections.Hashtable

        'Get a datareader
        rdr = GetDataReader(strWhere, strOrderBy)

        'Loop through and add to hashtable
        Try
            While rdr.Read
                obj = MapToObject(rdr)
                ' Hashtable.Add throws ArgumentException when two rows produce the same GetListKey.
                ht.Add(obj.GetListKey, obj)
            End While
        Finally
            'Close the reader
            rdr.Close()
        End Try

        'Return
        Return ht
    End Function

    'This function returns the object List as an arraylist
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.ArrayList

        'Declare variables
        Dim rdr As clsDbReader
        Dim obj As clsGXCashFlow
        Dim ar As New System.Collections.ArrayList

        'Get a datareader
        rdr = GetDataReader(strWhere, strOrderBy)

        'Loop through and add the object to the arraylist
        While rdr.Read
            obj = MapToObject(rdr)
            ar.Add(obj)
        End While

        'Close the reader
        rdr.Close()

        'Return
        Return ar
    End Function

    'This function returns the object List as a generic List
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.List(Of clsGXCashFlow)

        'Declare variables
        Dim rdr As clsDbReader
        Dim lst As New System.Collections.Generic.List(Of clsGXCashFlow)

        'Get a datareader
        rdr = GetDataReader(strWhere, strOrderBy)

        'Loop through and add the object to the list
        While rdr.Read
            lst.Add(MapToObject(rdr))
        End While

        'Close the reader
        rdr.Close()

        'Return
        Return lst
    End Function

    'This function returns a top row list depending passed in where and order by clauses
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As System.Collections.Generic.List(Of clsGXCashFlow)

        'Declare variables
        Dim rdr As clsDbReader
        Dim lst As New System.Collections.Generic.List(Of clsGXCashFlow)

        'Get a datareader, passing in the row argument
        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        'Loop through and add the object to the list
        While rdr.Read
            lst.Add(MapToObject(rdr))
        End While

        'Close the reader
        rdr.Close()

        'Return
        Return lst
    End Function

    'This function returns all the business objects
    Public Shared Function GetListAll() As System.Collections.Generic.List(Of clsGXCashFlow)
        ' No order is given, so rows come back in whatever order the database returns them.
        Return GetList(String.Empty, String.Empty)
    End Function

    'This function returns the business objects as a generic dictionary
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, clsGXCashFlow)

        'Declare variables
        Dim rdr As clsDbReader
        Dim obj As clsGXCashFlow
        Dim dic As New System.Collections.Generic.Dictionary(Of String, clsGXCashFlow)

        'Get a datareader
        rdr = GetDataReader(strWhere, strOrderBy)

        'Loop through and add to dictionary
        Try
            While rdr.Read
                obj = MapToObject(rdr)
                ' Dictionary.Add throws ArgumentException when two rows produce the same GetListKey.
                dic.Add(obj.GetListKey, obj)
            End While
        Finally
            'Close the reader
            rdr.Close()
        End Try

        'Return
        Return dic
    End Function

    'This function returns all the business objects as a generic dictionary
    Public Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, clsGXCashFlow)
        Return GetDictionary(String.Empty, String.Empty)
    End Function

    'This function counts all the rows.
    Public Shared Function CountAll() As Integer
        Return Count(String.Empty)
    End Function
    'This function returns a business object for the primary key
    Public Shared Function GetByKey(ByVal strCashFlowID As String) As clsGXCashFlow

        'Declare variables
        Dim obj As clsGXCashFlow = Nothing
        Dim rdr As clsDbReader
        Dim strMethodName As String

        strMethodName = String.Empty

        'If the primary key is not present, return nothing
        If strCashFlowID = String.Empty Then
            Return Nothing
        End If

        'Get a datareader
        rdr = GetDataReader("[CashFlowID] = " & utlData.DbString(strCashFlowID), String.Empty)

        'Loop through and load the object
        While rdr.Read
            obj = MapToObject(rdr)
        End While

        'Close the reader
        rdr.Close()

        'Return
        Return obj
    End Function

    'This function returns a business object for the row id
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXCashFlow

        'Declare variables
        Dim obj As clsGXCashFlow = Nothing
        Dim rdr As clsDbReader
        Dim strMethodName As String

        strMethodName = String.Empty

        'Get a datareader
        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), String.Empty)

        'Loop through and load the object
        While rdr.Read
            obj = MapToObject(rdr)
        End While

        'Close the reader
        rdr.Close()

        'Return
        Return obj
    End Function
    'This function can be used to delete a object by primary key.  It
    'is private because the key is not unique but used by this class and those
    'that inherit.
    Private Shared Function DeleteByKey(ByVal strCashFlowID As String) As Integer
        Dim strSQL As String

        'Build the delete command
        strSQL = "DELETE FROM [CashFlow] WHERE "
        ' This deletes every row with this CashFlowID, not just one.
        strSQL = strSQL & "[CashFlowID] = " & utlData.DbString(strCashFlowID)

        'Execute the delete command and return the result
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    'This function deletes a business object
    Public Shared Function Delete(ByRef obj As clsGXCashFlow) As Integer

        'Delete the object by primary key
        Return DeleteByKey(obj.CashFlowID)
    End Function

    'This function deletes rows given a where clause.  It loads the
    'objects and deletes by primary key to avoid invalid cache exceptions.
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        'Declare variables
        Dim intRows As Integer
        Dim obj As clsGXCashFlow

        'Loop through and delete
        For Each obj In GetList(strWhere, String.Empty)
            ' intRows starts at 0, so the result is the sum of the per-row results from Delete.
            intRows = intRows + Delete(obj)
        Next

        'Return rows deleted
        Return intRows
    End Function

    'This function deletes all rows.
    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere(String.Empty)
    End Function
    'This function returns a count of rows by related table key.
    Public Shared Function CountByFiscalYearID(ByVal strFiscalYearID As String) As Integer

        'Count the rows
        Return glbConnections.Connection.Count("[CashFlow]", "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
    End Function

    'This function returns a List of business objects by related table key.
    Public Shared Function GetListByFiscalYearID(ByVal strFiscalYearID As String) As System.Collections.Generic.List(Of clsGXCashFlow)

        'Return a list
        Return GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), String.Empty)
    End Function

    'This function returns a Dictionary of business objects by related table key.
    Public Shared Function GetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As System.Collections.Generic.Dictionary(Of String, clsGXCashFlow)

        'Return a dictionary
        Return GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), String.Empty)
    End Function

    'This function deletes rows by foreign key.
    Public Shared Function DeleteByFiscalYearID(ByVal strFiscalYearID As String) As Integer

        'return rows deleted
        Return DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
    End Function
    'This function returns a count of rows by related table key.
    Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer

        'Count the rows
        Return glbConnections.Connection.Count("[CashFlow]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function

    'This function returns a List of business objects by related table key.
    Public Shared Function GetListByAccountID(ByVal strAccountID As String) As System.Collections.Generic.List(Of clsGXCashFlow)

        'Return a list
        Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), String.Empty)
    End Function

    'This function returns a Dictionary of business objects by related table key.
    Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXCashFlow)

        'Return a dictionary
        Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), String.Empty)
    End Function

    'This function deletes rows by foreign key.
    Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer

        'return rows deleted
        Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function

    'This function returns a business object for the non primary index
    Public Shared Function GetByFiscalYearIDAccountIDSection(ByVal strFiscalYearID As String, ByVal strAccountID As String, ByVal strSection As String) As clsGXCashFlow

        'Declare variables
        Dim obj As clsGXCashFlow = Nothing
        Dim rdr As clsDbReader
        Dim strMethodName As String

        strMethodName = String.Empty

        'Get a datareader
        rdr = GetDataReader(
        "[FiscalYearID] = " & utlData.DbString(strFiscalYearID) & " AND " &
        "[AccountID] = " & utlData.DbString(strAccountID) & " AND " &
        "[Section] = " & utlData.DbString(strSection), String.Empty)

        'Loop through and load the object
        While rdr.Read
            obj = MapToObject(rdr)
        End While

        'Close the reader
        rdr.Close()

        'Return
        Return obj
    End Function
End Class
