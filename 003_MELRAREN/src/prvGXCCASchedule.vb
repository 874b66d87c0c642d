''' <summary>
''' Data access for [CCASchedule], with one row per capital cost allowance class linked to its book
''' value and accumulated depreciation accounts. Insert, Update and Delete each write a
''' synchronization log entry keyed by RowID.
''' </summary>
Friend Class prvGXCCASchedule
    Public Shared Function Insert(ByRef obj As clsGXCCASchedule) As Integer
        'Fill in a row id if it is not specified
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If
        'Fill in a ccasch id if it is not specified
        If obj.CCAScheduleID = String.Empty Then
            obj.CCAScheduleID = glbConnections.Connection.GetGuid
        End If

        Dim strSQL As String

        'Build the insert command
        strSQL = "INSERT INTO [CCASchedule] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[CCAScheduleID],"
        strSQL = strSQL & "[ClassNumber],"
        strSQL = strSQL & "[BookValueAccountID],"
        strSQL = strSQL & "[AccumulatedDepreciationAccountID]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.CCAScheduleID) & ","
        strSQL = strSQL & utlData.DbString(obj.ClassNumber) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.BookValueAccountID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.AccumulatedDepreciationAccountID) & ");"

        ' Execute the insert command and return the result
        Dim intCount As Integer = glbConnections.Connection.Execute(strSQL)
        'Synchronization
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.CCASchedule, obj.RowID)
        'Synchronization
        Return intCount
    End Function

    ''' <summary>
    ''' RowID and CCAScheduleID are not updated. The row is matched on CCAScheduleID, but the log
    ''' entry uses obj.RowID, so the object's RowID must be the stored row's for the entry to point
    ''' at the changed row.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXCCASchedule) As Integer
        Dim strSQL As String

        'Build the update command
        strSQL = "UPDATE [CCASchedule] SET "
        strSQL = strSQL & "[ClassNumber] = " & utlData.DbString(obj.ClassNumber) & ","
        strSQL = strSQL & "[BookValueAccountID] = " & utlData.DbStringFK(obj.BookValueAccountID) & ","
        strSQL = strSQL & "[AccumulatedDepreciationAccountID] = " & utlData.DbStringFK(obj.AccumulatedDepreciationAccountID)

        'Add the where clause
        strSQL = strSQL & GetPkWhereClause(obj)

        ' Execute the update command and return the result
        Dim intCount As Integer = glbConnections.Connection.Execute(strSQL)
        'Synchronization
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.CCASchedule, obj.RowID)
        'Synchronization
        Return intCount
    End Function
    'This builds the Select statement command.  It is generic and depends only on
    'the where clause, order by clause and the row limit.
    Private Shared Function GetSelectString(ByVal strWhere As String,
                                            ByVal strOrderBy As String,
                                            ByVal intRows As Integer) As String

        'Create the select statement as 'TOP (n) Fields FROM...'
        Dim strSQL As String
        strSQL = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) strips the 7-character "SELECT " prefix from the other overload. For
        ' intRows = 3 the query starts "SELECT TOP(3) [RowID], ...".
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
        ' This column order fixes the ordinals 0 to 4 used in MapToObject.
        strSQL = strSQL & "[RowID], [CCAScheduleID], [ClassNumber], [BookValueAccountID], [AccumulatedDepreciationAccountID] "
        strSQL = strSQL & "FROM [CCASchedule]"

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
    Public Shared Function Exists(ByVal strCCAScheduleID As String) As Boolean
        Dim strMethodName As String
        strMethodName = String.Empty

        'Return true if exists
        Return Count("[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID)) > 0
    End Function

    'This functions returns true if a row exists for the row id
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

        'Return true if count = 1
        Return glbConnections.Connection.Count("[CCASchedule]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    'This function counts the number of rows depending on the where clause
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[CCASchedule]", strWhere)
    End Function

    'This function gets the primary key where clause name/value pairs
    'for use in functions that generate SQL
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXCCASchedule) As String

        ' The leading space is needed because this text is appended directly after the last SET
        ' value in Update.
        Return " WHERE " &
            "[CCAScheduleID] = " & utlData.DbString(obj.CCAScheduleID)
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
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCCASchedule

        'Create a new object
        Dim obj As New clsGXCCASchedule

        'Fill in the values from the data reader
        With rdr
            .MapValue(obj.RowID, 0)
            .MapValue(obj.CCAScheduleID, 1)
            .MapValue(obj.ClassNumber, 2)
            .MapValue(obj.BookValueAccountID, 3)
            .MapValue(obj.AccumulatedDepreciationAccountID, 4)
        End With

        'Return the object
        Return obj
    End Function

    'This function returns the object list as a hashtable
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Hashtable

        'Declare variables
        Dim rdr As clsDbReader
        Dim obj As clsGXCCASchedule
        Dim ht As New System.Collections.Hashtable

        'Get a datareader
        rdr = GetDataReader(strWhere, strOrderBy)

        'Loop through and add to hashtable
        While rdr.Read
            obj = MapToObject(rdr)
            ht.Add(obj.GetListKey, obj)
        End While

        'Close the reader
        rdr.Close()

        'Return
        Return ht
    End Function

    'This function returns the object List as an arraylist
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.ArrayList

        'Declare variables
        Dim rdr As clsDbReader
        Dim obj As clsGXCCASchedule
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
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.List(Of clsGXCCASchedule)

        'Declare variables
        Dim rdr As clsDbReader
        Dim lst As New System.Collections.Generic.List(Of clsGXCCASchedule)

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
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As System.Collections.Generic.List(Of clsGXCCASchedule)

        'Declare variables
        Dim rdr As clsDbReader
        Dim lst As New System.Collections.Generic.List(Of clsGXCCASchedule)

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
    Public Shared Function GetListAll() As System.Collections.Generic.List(Of clsGXCCASchedule)
        ' This orders by the raw ClassNumber column. GetDistinctCCAClassNumbers converts the
        ' values to Float to get numeric order instead.
        Return GetList(String.Empty, "[ClassNumber]")
    End Function

    'This function returns the business objects as a generic dictionary
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, clsGXCCASchedule)

        'Declare variables
        Dim rdr As clsDbReader
        Dim obj As clsGXCCASchedule
        Dim dic As New System.Collections.Generic.Dictionary(Of String, clsGXCCASchedule)

        'Get a datareader
        rdr = GetDataReader(strWhere, strOrderBy)

        'Loop through and add to dictionary
        While rdr.Read
            obj = MapToObject(rdr)
            dic.Add(obj.GetListKey, obj)
        End While

        'Close the reader
        rdr.Close()

        'Return
        Return dic
    End Function

    'This function returns all the business objects as a generic dictionary
    Public Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, clsGXCCASchedule)
        Return GetDictionary(String.Empty, "[ClassNumber]")
    End Function

    'This function counts all the rows.
    Public Shared Function CountAll() As Integer
        Return Count(String.Empty)
    End Function
    'This function returns a business object for the primary key
    Public Shared Function GetByKey(ByVal strCCAScheduleID As String) As clsGXCCASchedule

        'Declare variables
        Dim obj As clsGXCCASchedule = Nothing
        Dim rdr As clsDbReader
        Dim strMethodName As String

        strMethodName = String.Empty

        'If the primary key is not present, return nothing
        If strCCAScheduleID = String.Empty Then
            Return Nothing
        End If

        'Get a datareader
        rdr = GetDataReader("[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID), String.Empty)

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
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXCCASchedule

        'Declare variables
        Dim obj As clsGXCCASchedule = Nothing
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
    Private Shared Function DeleteByKey(ByVal strCCAScheduleID As String) As Integer
        Dim strSQL As String

        'Build the delete command
        strSQL = "DELETE FROM [CCASchedule] WHERE "
        strSQL = strSQL & "[CCAScheduleID] = " & utlData.DbString(strCCAScheduleID)

        'Execute the delete command and return the result
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    'This function deletes a business object
    Public Shared Function Delete(ByRef obj As clsGXCCASchedule) As Integer
        Dim intCount As Integer
        'Delete the object by primary key
        intCount = DeleteByKey(obj.CCAScheduleID)
        'Synchronization
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.CCASchedule, obj.RowID)
        'Synchronization
        Return intCount
    End Function

    'This function deletes rows given a where clause.  It loads the
    'objects and deletes by primary key to avoid invalid cache exceptions.
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        'Declare variables
        Dim intRows As Integer
        Dim obj As clsGXCCASchedule

        'Loop through and delete
        For Each obj In GetList(strWhere, String.Empty)
            ' Each row is deleted through Delete, so each deleted row gets its own log entry.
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
    Public Shared Function CountByBookValueAccountID(ByVal strBookValueAccountID As String) As Integer

        'Count the rows
        Return glbConnections.Connection.Count("[CCASchedule]", "[BookValueAccountID] = " & utlData.DbStringFK(strBookValueAccountID))
    End Function

    'This function returns a List of business objects by related table key.
    Public Shared Function GetListByBookValueAccountID(ByVal strBookValueAccountID As String) As System.Collections.Generic.List(Of clsGXCCASchedule)

        'Return a list
        Return GetList("[BookValueAccountID] = " & utlData.DbStringFK(strBookValueAccountID), "[ClassNumber]")
    End Function

    'This function returns a Dictionary of business objects by related table key.
    Public Shared Function GetDictionaryByBookValueAccountID(ByVal strBookValueAccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXCCASchedule)

        'Return a dictionary
        Return GetDictionary("[BookValueAccountID] = " & utlData.DbStringFK(strBookValueAccountID), String.Empty)
    End Function

    'This function deletes rows by foreign key.
    Public Shared Function DeleteByBookValueAccountID(ByVal strBookValueAccountID As String) As Integer

        'return rows deleted
        Return DeleteWhere("[BookValueAccountID] = " & utlData.DbStringFK(strBookValueAccountID))
    End Function
    'This function returns a count of rows by related table key.
    Public Shared Function CountByAccumulatedDepreciationAccountID(ByVal strAccumulatedDepreciationAccountID As String) As Integer

        'Count the rows
        Return glbConnections.Connection.Count("[CCASchedule]", "[AccumulatedDepreciationAccountID] = " & utlData.DbStringFK(strAccumulatedDepreciationAccountID))
    End Function

    'This function returns a List of business objects by related table key.
    Public Shared Function GetListByAccumulatedDepreciationAccountID(ByVal strAccumulatedDepreciationAccountID As String) As System.Collections.Generic.List(Of clsGXCCASchedule)

        'Return a list
        Return GetList("[AccumulatedDepreciationAccountID] = " & utlData.DbStringFK(strAccumulatedDepreciationAccountID), "[ClassNumber]")
    End Function

    'This function returns a Dictionary of business objects by related table key.
    Public Shared Function GetDictionaryByAccumulatedDepreciationAccountID(ByVal strAccumulatedDepreciationAccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXCCASchedule)

        'Return a dictionary
        Return GetDictionary("[AccumulatedDepreciationAccountID] = " & utlData.DbStringFK(strAccumulatedDepreciationAccountID), String.Empty)
    End Function

    'This function deletes rows by foreign key.
    Public Shared Function DeleteByAccumulatedDepreciationAccountID(ByVal strAccumulatedDepreciationAccountID As String) As Integer

        'return rows deleted
        Return DeleteWhere("[AccumulatedDepreciationAccountID] = " & utlData.DbStringFK(strAccumulatedDepreciationAccountID))
    End Function

    ''' <summary>
    ''' Each call reruns both queries behind GetActiveListAll and then filters the result in memory.
    ''' </summary>
    Public Shared Function GetActiveListByClassNumber(strClassNumber As String) As System.Collections.Generic.List(Of clsGXCCASchedule)
        Return GetActiveListAll.FindAll(Function(x) x.ClassNumber = strClassNumber)
    End Function

    Public Shared Function GetActiveListByBookValueAccountID(strBookValueAccountID As String) As System.Collections.Generic.List(Of clsGXCCASchedule)
        Return GetActiveListAll.FindAll(Function(x) x.BookValueAccountID = strBookValueAccountID)
    End Function

    ''' <summary>
    ''' Schedules of any class other than 10.1 are always treated as active. Class 10.1 schedules
    ''' are active only when GetListActive101 returns them.
    ''' </summary>
    Private Shared Function GetActiveListAll() As System.Collections.Generic.List(Of clsGXCCASchedule)
        ' In SQL, a row whose ClassNumber is NULL fails "<> '10.1'", so such rows are returned by
        ' neither query.
        Dim lstCCASchedules As System.Collections.Generic.List(Of clsGXCCASchedule) = GetList("[ClassNumber] <> " & utlData.DbString("10.1"), String.Empty)
        'Add the active schedules for class 10.1
        lstCCASchedules.AddRange(GetListActive101)
        ' List.Sort() with no comparer uses the default comparer for clsGXCCASchedule. It throws
        ' InvalidOperationException if that type has no comparison, and the resulting order is
        ' whatever its comparison defines.
        lstCCASchedules.Sort()
        Return lstCCASchedules
    End Function

    Private Shared Function GetListActive101() As System.Collections.Generic.List(Of clsGXCCASchedule)
        Dim strSQL As String = String.Empty
        strSQL = "SELECT DISTINCT "
        ' MapToObject reads by ordinal, so this relies on the table's physical column order
        ' matching the column list in GetSelectString.
        strSQL += "    [CCASchedule].* "
        strSQL += "FROM "
        ' This is an inner join with [CapitalAssets], so a class 10.1 schedule with no capital
        ' asset is never returned.
        strSQL += "    [CCASchedule], "
        strSQL += "    [CapitalAssets] "
        strSQL += "WHERE "
        strSQL += "    [CCASchedule].[ClassNumber] = " & utlData.DbString("10.1") & " "
        strSQL += "    AND [CCASchedule].[CCAScheduleID] = [CapitalAssets].[CCAScheduleID] "
        ' An asset qualifies if it has at least one transaction detail that is not a reversal, or
        ' if it has no transaction details at all. For example, an asset with one original detail
        ' and one reversal qualifies, an asset with no details qualifies, and an asset whose only
        ' details all reverse others does not.
        strSQL += "    AND ( "
        strSQL += "        EXISTS "
        strSQL += "           (SELECT NULL FROM [TransactionDetails] "
        strSQL += "               WHERE [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID] AND "
        strSQL += "                     [TransactionDetails].[TransactionDetailIDBeingReversed] IS NULL) "
        strSQL += "        OR "
        strSQL += "        NOT EXISTS "
        strSQL += "           (SELECT NULL FROM [TransactionDetails] "
        strSQL += "               WHERE [TransactionDetails].[CapitalAssetID] = [CapitalAssets].[CapitalAssetID]) "
        strSQL += "        )"

        'Get a datareader
        Dim rdr As clsDbReader
        Dim lstCCASchedules As New System.Collections.Generic.List(Of clsGXCCASchedule)
        rdr = glbConnections.Connection.GetDataReader(strSQL)

        'Loop through and add the object to the list
        While rdr.Read()
            lstCCASchedules.Add(MapToObject(rdr))
        End While

        'Close the reader
        rdr.Close()

        Return lstCCASchedules
    End Function

    ''' <summary>
    ''' strExcludeCCAScheduleID must not be Nothing, because .Length would throw. An empty string
    ''' counts every schedule with the class number.
    ''' </summary>
    Public Shared Function CountByClassNumberExcludeID(ByVal strClassNumber As String, ByVal strExcludeCCAScheduleID As String) As Integer
        Dim strWhere As String = "[ClassNumber] = " & utlData.DbString(strClassNumber)
        If strExcludeCCAScheduleID.Length > 0 Then
            strWhere += " AND [CCAScheduleID] <> " & utlData.DbString(strExcludeCCAScheduleID)
        End If
        Return Count(strWhere)
    End Function


    'This function gets a list of all business objects that do not have the given CCA Class numbers. 
    Public Shared Function GetListExcludeClassNumber(ByVal strClassNumbers As String) As System.Collections.Generic.List(Of clsGXCCASchedule)
        'Get the list of cca schedules, ordered by the class number.
        Return GetList("[ClassNumber] <> " & utlData.DbString(strClassNumbers), "[ClassNumber]")
    End Function

    Public Shared Function GetDistinctCCAClassNumbers() As System.Collections.Generic.List(Of String)
        ' The converted column is selected only because DISTINCT requires ORDER BY items to appear
        ' in the select list. GetList reads column 0 alone. Every ClassNumber must convert to
        ' Float or the query fails. The order is numeric: "8", "10.1", "12". Values such as "8"
        ' and "8.0" are both returned because the strings differ.
        Dim strSQL As String = "SELECT DISTINCT [ClassNumber], CONVERT(Float, [ClassNumber]) FROM [CCASchedule] ORDER BY CONVERT(Float, [ClassNumber])"

        Return glbConnections.Connection.GetList(Of String)(strSQL, 0)
    End Function

    ''' <summary>
    ''' The result is Nothing when no schedule has this class number. When several share it, the
    ''' last row read is returned. An empty class number is not guarded and still runs the query.
    ''' </summary>
    Public Shared Function GetByClassNumber(ByVal strClassNumber As String) As clsGXCCASchedule

        'Declare variables
        Dim obj As clsGXCCASchedule = Nothing
        Dim rdr As clsDbReader
        Dim strMethodName As String

        strMethodName = String.Empty

        'Get a datareader
        rdr = GetDataReader("[ClassNumber] = " & utlData.DbString(strClassNumber), String.Empty)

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
