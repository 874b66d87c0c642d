''' <summary>
''' Data access for the Accounts table. All members are Shared, build SQL text directly and run it
''' through glbConnections.Connection. Insert, Update and Delete also write to the synchronization
''' log.
''' </summary>
Friend Class prvGXAccounts

    ' **********************************************************************************
    '  Insert
    '  Adds an instance of the clsGXAccounts class into the database. This has
    '   been generated based on those fields marked as visible in the database. This required
    '   manual intervention to properly set IsActive and IncludeOnGSTLine101.
    Public Shared Function Insert(ByRef obj As clsGXAccounts) As Integer

        ' assign a new RowID if none is given
        If (obj.RowID = String.Empty) Then
            ' In VB, = treats Nothing as equal to String.Empty, so a RowID that is Nothing also
            ' gets a new GUID. The generated value stays on the caller's object, and the sync log
            ' entry below uses it.
            obj.RowID = glbConnections.Connection.GetGuid()
        End If

        If (obj.AccountID = String.Empty) Then
            ' An empty AccountID is replaced the same way. It is the key that GetPkWhereClause,
            ' Delete and GetByKey match on.
            obj.AccountID = glbConnections.Connection.GetGuid()
        End If

        ' insert
        Dim strInsert As String = "INSERT INTO [Accounts] ("
        ' The column list and the VALUES list below must stay in the same order, with one value
        ' for each column.
        strInsert += "[RowID],"
        strInsert += "[AccountID],"
        strInsert += "[AccountNumber],"
        strInsert += "[Description],"
        strInsert += "[ClassCode],"
        strInsert += "[TypeCode],"
        strInsert += "[ParentAccountID],"
        strInsert += "[QuantityLabel],"
        strInsert += "[InventoryAccountID],"
        strInsert += "[InventoryAdjustmentAccountID],"
        strInsert += "[PersonalAccountID],"
        strInsert += "[PercentBusiness],"
        strInsert += "[GSTUsed],"
        strInsert += "[PSTUsed],"
        strInsert += "[T2042CodeID],"
        strInsert += "[T1163CodeID],"
        strInsert += "[CashFlowSections],"
        strInsert += "[FMPROFarmPlanSection],"
        strInsert += "[ExpenseCategory],"
        strInsert += "[NextChequeNumber],"
        strInsert += "[AgriStabilityCommodityType],"
        strInsert += "[IsActive],"
        strInsert += "[IncludeOnGSTLine101]) VALUES ("
        strInsert += DbString(obj.RowID) + ","
        strInsert += DbString(obj.AccountID) + ","
        strInsert += DbString(obj.AccountNumber) + ","
        strInsert += DbString(obj.Description) + ","
        strInsert += DbString(obj.ClassCode) + ","
        strInsert += DbString(obj.TypeCode) + ","
        ' Foreign-key columns go through DbStringFK and plain values through DbString. Keep each
        ' column on the same helper in Insert, Update and the filters that search it.
        strInsert += DbStringFK(obj.ParentAccountID) + ","
        strInsert += DbString(obj.QuantityLabel) + ","
        strInsert += DbStringFK(obj.InventoryAccountID) + ","
        strInsert += DbStringFK(obj.InventoryAdjustmentAccountID) + ","
        strInsert += DbStringFK(obj.PersonalAccountID) + ","
        strInsert += DbString(obj.PercentBusiness) + ","
        strInsert += DbString(obj.GSTUsed) + ","
        strInsert += DbString(obj.PSTUsed) + ","
        strInsert += DbStringFK(obj.T2042CodeID) + ","
        strInsert += DbStringFK(obj.T1163CodeID) + ","
        strInsert += DbString(obj.CashFlowSections) + ","
        strInsert += DbStringFK(obj.FMPROFarmPlanSection) + ","
        strInsert += DbString(obj.ExpenseCategory) + ","
        strInsert += DbString(obj.NextChequeNumber) + ","
        strInsert += DbStringFK(obj.AgriStabilityCommodityType) + ","
        strInsert += DbString(obj.IsActive) + ","
        strInsert += DbString(obj.IncludeOnGSTLine101) + ");"

        ' The sync entry is logged by RowID after Execute returns, whatever row count it reports.
        Dim intNumRows As Integer = glbConnections.Connection.Execute(strInsert)
        ' insert successful
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.Accounts, obj.RowID)
        Return intNumRows
    End Function

    ' **********************************************************************************
    '  Update
    '  Updates an instance of the clsGXAccounts class in the database. This has
    '   been generated based on those fields marked as visible in the database.
    Public Shared Function Update(ByRef obj As clsGXAccounts) As Integer

        ' build the update statement
        Dim strUpdate As String = "UPDATE [Accounts] SET "
        ' RowID and AccountID are not in the SET list, so Update never changes either key.
        strUpdate += "[AccountNumber] = " + DbString(obj.AccountNumber) + ","
        strUpdate += "[Description] = " + DbString(obj.Description) + ","
        strUpdate += "[ClassCode] = " + DbString(obj.ClassCode) + ","
        strUpdate += "[TypeCode] = " + DbString(obj.TypeCode) + ","
        strUpdate += "[ParentAccountID] = " + DbStringFK(obj.ParentAccountID) + ","
        strUpdate += "[QuantityLabel] = " + DbString(obj.QuantityLabel) + ","
        strUpdate += "[InventoryAccountID] = " + DbStringFK(obj.InventoryAccountID) + ","
        strUpdate += "[InventoryAdjustmentAccountID] = " + DbStringFK(obj.InventoryAdjustmentAccountID) + ","
        strUpdate += "[PersonalAccountID] = " + DbStringFK(obj.PersonalAccountID) + ","
        strUpdate += "[PercentBusiness] = " + DbString(obj.PercentBusiness) + ","
        strUpdate += "[GSTUsed] = " + DbString(obj.GSTUsed) + ","
        strUpdate += "[PSTUsed] = " + DbString(obj.PSTUsed) + ","
        strUpdate += "[T2042CodeID] = " + DbStringFK(obj.T2042CodeID) + ","
        strUpdate += "[T1163CodeID] = " + DbStringFK(obj.T1163CodeID) + ","
        strUpdate += "[CashFlowSections] = " + DbString(obj.CashFlowSections) + ","
        strUpdate += "[FMPROFarmPlanSection] = " + DbStringFK(obj.FMPROFarmPlanSection) + ","
        strUpdate += "[ExpenseCategory] = " + DbString(obj.ExpenseCategory) + ","
        strUpdate += "[NextChequeNumber] = " + DbString(obj.NextChequeNumber) + ","
        strUpdate += "[AgriStabilityCommodityType] = " + DbStringFK(obj.AgriStabilityCommodityType) + ","
        strUpdate += "[IsActive] = " + DbString(obj.IsActive) + ","
        strUpdate += "[IncludeOnGSTLine101] = " + DbString(obj.IncludeOnGSTLine101)
        strUpdate += GetPkWhereClause(obj)

        Dim intNumRows As Integer = glbConnections.Connection.Execute(strUpdate)
        ' The row is matched by AccountID but logged by RowID, so obj must carry the RowID the row
        ' was stored with for the log to name the same row.
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.Accounts, obj.RowID)
        Return intNumRows
    End Function

    ' **********************************************************************************
    '  GetSelectString
    '  Returns the select string for the GetDataSet function. The calling function can then
    '   apply as appropriate.
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSelect As String
        strSelect = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops the leading "SELECT " (seven characters) from the two-argument
        ' result, so that overload must keep starting with exactly "SELECT ". With intRows 50 the
        ' text becomes "SELECT TOP(50) [RowID], [AccountID], ...".
        strSelect = "SELECT TOP(" + DbString(intRows) + ") " + strSelect.Substring(7)
        Return strSelect
    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        ' build the select statement
        Dim strSelect As String = "SELECT "
        ' The column order here fixes the ordinals MapToObject reads, from RowID at 0 to
        ' IncludeOnGSTLine101 at 22. Adding, removing or reordering a column means changing both
        ' places together.
        strSelect += "[RowID], [AccountID], [AccountNumber], [Description], [ClassCode], [TypeCode], [ParentAccountID], [QuantityLabel], [InventoryAccountID], [InventoryAdjustmentAccountID], [PersonalAccountID], [PercentBusiness], [GSTUsed], [PSTUsed], [T2042CodeID], [T1163CodeID], [CashFlowSections], [FMPROFarmPlanSection], [ExpenseCategory], [NextChequeNumber], [AgriStabilityCommodityType], [IsActive], [IncludeOnGSTLine101] "
        strSelect += "FROM [Accounts]"
        ' Len returns 0 for Nothing as well as for "", so either one leaves out the WHERE clause
        ' and selects every account.
        If Len(strWhere) > 0 Then
            strSelect += " WHERE " + strWhere
        End If
        ' optional order by
        If Len(strOrderBy) > 0 Then
            strSelect += " ORDER BY " + strOrderBy
        End If

        Return strSelect
    End Function

    ' *********************************************************************
    '  Exists
    '  returns boolean for existence
    Public Shared Function Exists(ByVal strAccountID As String) As Boolean
        Dim Description As String = String.Empty

        ' True for any positive count. ExistsByAccountNumber and ExistsByRowID compare with
        ' exactly 1 instead, so two matching rows make those return False.
        Return Count("[AccountID] = " + DbString(strAccountID)) > 0

    End Function

    ' *********************************************************************
    ' ExistsByAccountNumber
    ' Returns T/F if an account with this number exists
    Public Shared Function ExistsByAccountNumber(ByVal intAccountNumber As Integer) As Boolean
        ' See if it's in the db at all
        Return (glbConnections.Connection.Count("[Accounts]", "[AccountNumber] = " & DbStringFK(intAccountNumber)) = 1)
    End Function

    ' *********************************************************************
    ' ExistsByRowID
    ' Returns T/F if an account with this RowID exists
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' See if it's in the db at all
        Return (glbConnections.Connection.Count("[Accounts]", "[RowID] = " & DbStringFK(strRowID)) = 1)
    End Function

    ' **********************************************************************************
    '  Count
    '  Returns the number of Accounts which match the specified criteria
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[Accounts]", strWhere)
    End Function

    ' **********************************************************************************
    '  GetPkWhereClause
    '  Returns the primary key portion of the WHERE clause
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXAccounts) As String
        ' where clause
        Dim strWhere As String = " WHERE "
        ' AccountID alone identifies the row that Update changes.
        strWhere += "[AccountID] = " + DbString(obj.AccountID)

        Return strWhere
    End Function

    ' **********************************************************************************
    '  GetDataReader
    '  Returns a DbReader open on the Accounts
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Dim strSelect As String = GetSelectString(strWhere, strOrderBy)

        Return glbConnections.Connection.GetDataReader(strSelect)
    End Function

    ' **********************************************************************************
    '  GetDataReader
    '  Returns a DbReader open on the Accounts
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Dim strSelect As String = GetSelectString(strWhere, strOrderBy, intRows)

        Return glbConnections.Connection.GetDataReader(strSelect)
    End Function

    ' **********************************************************************************
    '  GetDataSet
    '  Returns a DataSet populated with the records which match the parameters. This
    '   is generally used when there is the intention to save the dataset back to the
    '   database.
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Dim strSelect As String = GetSelectString(strWhere, strOrderBy)

        Return glbConnections.Connection.GetDataset(strSelect)

    End Function

    ' *********************************************************************
    '  MapToObject
    '  Populates the object properies which the values from the reader
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAccounts
        ' Values are read by position, so rdr must come from a select built by GetSelectString. A
        ' reader opened on any other column list would load the wrong fields.
        Dim obj As New clsGXAccounts ' the object being loaded

        ' load the values from the reader
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.AccountID, 1)
        rdr.MapValue(obj.AccountNumber, 2)
        rdr.MapValue(obj.Description, 3)
        rdr.MapValue(obj.ClassCode, 4)
        rdr.MapValue(obj.TypeCode, 5)
        rdr.MapValue(obj.ParentAccountID, 6)
        rdr.MapValue(obj.QuantityLabel, 7)
        rdr.MapValue(obj.InventoryAccountID, 8)
        rdr.MapValue(obj.InventoryAdjustmentAccountID, 9)
        rdr.MapValue(obj.PersonalAccountID, 10)
        rdr.MapValue(obj.PercentBusiness, 11)
        rdr.MapValue(obj.GSTUsed, 12)
        rdr.MapValue(obj.PSTUsed, 13)
        rdr.MapValue(obj.T2042CodeID, 14)
        rdr.MapValue(obj.T1163CodeID, 15)
        rdr.MapValue(obj.CashFlowSections, 16)
        rdr.MapValue(obj.FMPROFarmPlanSection, 17)
        rdr.MapValue(obj.ExpenseCategory, 18)
        rdr.MapValue(obj.NextChequeNumber, 19)
        rdr.MapValue(obj.AgriStabilityCommodityType, 20)
        rdr.MapValue(obj.IsActive, 21)
        rdr.MapValue(obj.IncludeOnGSTLine101, 22)

        Return obj

    End Function

    ' *********************************************************************
    '  GetHashTable
    '  Returns the records as a hashtable. What to use as a key when inserting the items into
    '   the table is determined by the clsGXAccounts.GetListKey funciton.
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        ' Hashtable.Add throws ArgumentException if two rows give the same GetListKey.
        Dim hash As New Hashtable    ' hashtable to be returned
        Dim rdr As clsDbReader                ' populated with Accounts

        ' get the table of items
        rdr = GetDataReader(strWhere, strOrderBy)

        ' read and load into hashtable until end of data
        While rdr.Read()

            ' load the object
            Dim obj As clsGXAccounts = MapToObject(rdr)

            ' add to the hashtable
            hash.Add(obj.GetListKey(), obj)

        End While
        rdr.Close()

        ' return OK
        Return hash

    End Function

    ' *********************************************************************
    '  GetArrayList
    '  Returns the records as an array list.
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim ali As New ArrayList    ' arraylist to be returned
        Dim rdr As clsDbReader                ' populated with Accounts

        ' get the table of items
        rdr = GetDataReader(strWhere, strOrderBy)
        ' read and load into arraylist until end of data
        While rdr.Read()

            ' load the object
            Dim obj As clsGXAccounts = MapToObject(rdr)

            ' add to the arraylist
            ali.Add(obj)

        End While
        rdr.Close()

        ' return OK
        Return ali
    End Function

    ' *********************************************************************
    '  GetList
    '  Returns the records as a list of objects in the defined order.
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXAccounts)
        Dim objList As New List(Of clsGXAccounts) ' list of objects to be returned
        Dim rdr As clsDbReader                      ' populated with Accounts

        ' get the table of items
        rdr = GetDataReader(strWhere, strOrderBy)

        ' read and load into list until end of data
        Try
            Do While rdr.Read()

                ' load the object
                Dim obj As clsGXAccounts = MapToObject(rdr)

                ' add to the list
                objList.Add(obj)

            Loop
        Finally
            rdr.Close()
        End Try

        ' return OK
        Return objList
    End Function

    ''' <summary>
    ''' Same as GetList but capped at intRows rows by TOP. Without strOrderBy, which rows are kept
    ''' is not defined.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXAccounts)
        Dim objList As New List(Of clsGXAccounts) ' list of objects to be returned
        Dim rdr As clsDbReader                      ' populated with Accounts

        ' get the table of items
        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        ' read and load into list until end of data
        Do While rdr.Read()

            ' load the object
            Dim obj As clsGXAccounts = MapToObject(rdr)

            ' add to the list
            objList.Add(obj)

        Loop
        rdr.Close()

        ' return OK
        Return objList
    End Function

    ' *********************************************************************
    '  GetListAll
    '  Returns the records as a list of objects in the defined order.
    Public Shared Function GetListAll() As List(Of clsGXAccounts)
        ' Every account, with no filter, sorted by AccountNumber.
        Return GetList("", "[AccountNumber]")
    End Function

    ' *********************************************************************
    '  GetDictionary
    '  Returns the records as a Dictionary. What to use as a key when inserting the objects into
    '   the table is determined by the clsGXAccounts.GetListKey function.
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXAccounts)
        ' Dictionary.Add throws ArgumentException on a repeated GetListKey. Enumeration order of a
        ' Dictionary is not guaranteed, so strOrderBy should not be relied on here.
        Dim dict As New Dictionary(Of String, clsGXAccounts)  ' dictionary to be returned
        Dim rdr As clsDbReader              ' populated with Accounts

        ' get the table of items
        rdr = GetDataReader(strWhere, strOrderBy)

        ' read and load into list until end of data
        Do While rdr.Read()

            ' load the object
            Dim obj As clsGXAccounts = MapToObject(rdr)

            ' add to the list
            dict.Add(obj.GetListKey(), obj)

        Loop
        rdr.Close()

        ' return OK
        Return dict
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXAccounts)
        ' order by specified
        Return GetDictionary("", "[AccountNumber]")
    End Function

    ' *********************************************************************
    '  CountAll
    '  Returns a count of all records in the table
    Public Shared Function CountAll() As Integer
        Return Count("")

    End Function

    ' *********************************************************************
    '  GetByKey
    '  Retrieves the object with the specified primary key into an instance of
    '  the clsGXAccounts class
    Public Shared Function GetByKey(ByVal strAccountID As String) As clsGXAccounts
        ' obj stays Nothing when no row matches. If several match, each one read overwrites the
        ' previous and the last is returned. With no ORDER BY, which row comes last is not fixed.
        Dim obj As clsGXAccounts = Nothing  ' the object to be returned
        Dim rdr As clsDbReader              ' populated with Accounts
        Dim strDescription As String = String.Empty '30Oct05
        ' An empty or Nothing key returns Nothing without running a query.
        If strAccountID = String.Empty Then Return Nothing

        ' get the table of items
        rdr = GetDataReader("[AccountID] = " + DbString(strAccountID), "")

        ' read and return until end of data
        Do While rdr.Read()
            ' map to the object
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        ' return OK
        Return obj
    End Function

    ' *********************************************************************
    '  GetByAccountNumber
    '  Retrieves the object with the specified account number into an instance of
    '  the clsGXAccounts class
    Public Shared Function GetByAccountNumber(ByVal intAccountNumber As Integer) As clsGXAccounts
        ' Same read pattern as GetByKey: Nothing when there is no match, and the last row read
        ' when there are several. There is no empty check, so every integer is queried.
        Dim obj As clsGXAccounts = Nothing  ' the object to be returned
        Dim rdr As clsDbReader              ' populated with Accounts
        Dim strDescription As String = String.Empty '30Oct05

        ' get the table of items
        rdr = GetDataReader("[AccountNumber] = " + DbString(intAccountNumber), "")

        ' read and return until end of data
        Do While rdr.Read()
            ' map to the object
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        ' return OK
        Return obj
    End Function

    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXAccounts
        ' Same read pattern. Unlike GetByKey, an empty RowID is still sent to the database.
        Dim obj As clsGXAccounts = Nothing  ' the object to be returned
        Dim rdr As clsDbReader              ' populated with Accounts
        Dim strDescription As String = String.Empty '30Oct05

        ' get the table of items
        rdr = GetDataReader("[RowID] = " + DbString(strRowID), "")

        ' read and return until end of data
        Do While rdr.Read()
            ' map to the object
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        ' return OK
        Return obj
    End Function


    ' **********************************************************************************
    '  Delete
    '  Removes the specified record from the database.
    Private Shared Function DeleteByKey(ByVal strAccountID As String) As Integer
        ' build the delete statement
        Dim strDelete As String = "DELETE FROM [Accounts] WHERE "
        strDelete += "[AccountID] = " + DbString(strAccountID)

        Return glbConnections.Connection.Execute(strDelete)
    End Function

    ' *********************************************************************
    '  Delete
    '  Deletes the object from the database and then the instance of
    '   clsGXAccounts which is passed as a parameter.
    Public Shared Function Delete(ByRef obj As clsGXAccounts) As Integer
        ' The six dependent tables are cleared by AccountID before the account row goes. Accounts
        ' that name this one as ParentAccountID, InventoryAccountID, InventoryAdjustmentAccountID
        ' or PersonalAccountID are left unchanged.
        prvGXEnterpriseSplits.DeleteByAccountID(obj.AccountID)  '02Apr04
        prvGXReportFilterAccounts.DeleteByAccountID(obj.AccountID)
        prvGXCashFlow.DeleteByAccountID(obj.AccountID)
        prvGXBudget.DeleteByAccountID(obj.AccountID)
        prvGXAgriStabilityAcresPlanted.DeleteByAccountID(obj.AccountID)
        prvGXAccountFairMarketValues.DeleteByAccountID(obj.AccountID)
        ' DeleteByKey is private and logs nothing; the sync entry for the account is written on
        ' the next line, by RowID.
        Dim intNumRows As Integer = DeleteByKey(obj.AccountID)
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.Accounts, obj.RowID)
        Return intNumRows
    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim numberOfRows As Integer
        ' GetList reads and closes its reader before the loop starts, so the deletes run over a
        ' fixed list. Each account goes through Delete, which clears its dependents and logs it.
        ' An empty filter deletes every account.
        For Each objAccount As clsGXAccounts In GetList(strWhere, "")
            numberOfRows += Delete(objAccount)
        Next
        Return numberOfRows
    End Function

    Public Shared Function DeleteAll() As Integer
        ' Goes through DeleteWhere, so accounts are removed one at a time, each with its
        ' dependents and its own sync entry.
        Return DeleteWhere("")
    End Function

    ' *********************************************************************
    '  GetUniqueQuantityLabelsAsListItems
    '  This is a filtered implementation which gets distinct QuantityLabels from the
    '  Accounts. See clsDbConnection.GetUniqueAsListItems for how to perform a generic query.
    Public Shared Function GetUniqueQuantityLabelsAsListItems() As List(Of GARDENIA.AEListItemString)
        Return glbConnections.Connection.GetUniqueAsListItems("[Accounts]", "[QuantityLabel]")
    End Function

    Public Shared Function UpdateUniqueQuantityLabel(ByVal strFrom As String, ByVal strTo As String) As Boolean
        ' Stops at the first account that fails validation or updates no rows, and returns False.
        ' Accounts updated before that point keep strTo. When no account has strFrom, the result
        ' is True.
        Dim objList As List(Of clsGXAccounts) = GetList("[QuantityLabel] = " + DbString(strFrom), "")
        For Each objAccount As clsGXAccounts In objList
            objAccount.QuantityLabel = strTo
            If Not objAccount.IsValidForInsertUpdateGen() Then
                ' Validation runs on each account after the new label is set and before its
                ' Update.
                Return False
            End If
            If Update(objAccount) = 0 Then
                Return False
            End If
        Next
        Return True
    End Function

    Public Shared Function CountByParentAccountID(ByVal strParentAccountID As String) As Integer
        Return glbConnections.Connection.Count("[Accounts]", "[ParentAccountID] = " + DbStringFK(strParentAccountID))
    End Function

    Public Shared Function GetListByParentAccountID(ByVal strParentAccountID As String) As List(Of clsGXAccounts)
        ' The children of one parent, sorted by AccountNumber.
        Return GetList("[ParentAccountID] = " + DbStringFK(strParentAccountID), "[AccountNumber]")
    End Function

    Public Shared Function GetDictionaryByParentAccountID(ByVal strParentAccountID As String) As Dictionary(Of String, clsGXAccounts)
        ' No order is passed, so entries come in whatever order the database returns.
        Return GetDictionary("[ParentAccountID] = " + DbStringFK(strParentAccountID), "")
    End Function

    Public Shared Function DeleteByParentAccountID(ByVal strParentAccountID As String) As Integer
        DeleteByParentAccountID = DeleteWhere("[ParentAccountID] = " + DbStringFK(strParentAccountID))
    End Function

    Public Shared Function CountByInventoryAccountID(ByVal strInventoryAccountID As String) As Integer
        Return glbConnections.Connection.Count("[Accounts]", "[InventoryAccountID] = " + DbStringFK(strInventoryAccountID))
    End Function

    Public Shared Function GetListByInventoryAccountID(ByVal strInventoryAccountID As String) As List(Of clsGXAccounts)
        Return GetList("[InventoryAccountID] = " + DbStringFK(strInventoryAccountID), "[AccountNumber]")
    End Function

    Public Shared Function GetDictionaryByInventoryAccountID(ByVal strInventoryAccountID As String) As Dictionary(Of String, clsGXAccounts)
        Return GetDictionary("[InventoryAccountID] = " + DbStringFK(strInventoryAccountID), "")
    End Function

    Public Shared Function DeleteByInventoryAccountID(ByVal strInventoryAccountID As String) As Integer
        DeleteByInventoryAccountID = DeleteWhere("[InventoryAccountID] = " + DbStringFK(strInventoryAccountID))
    End Function

    Public Shared Function CountByInventoryAdjustmentAccountID(ByVal strInventoryAdjustmentAccountID As String) As Integer
        Return glbConnections.Connection.Count("[Accounts]", "[InventoryAdjustmentAccountID] = " + DbStringFK(strInventoryAdjustmentAccountID))
    End Function

    Public Shared Function GetListByInventoryAdjustmentAccountID(ByVal strInventoryAdjustmentAccountID As String) As List(Of clsGXAccounts)
        Return GetList("[InventoryAdjustmentAccountID] = " + DbStringFK(strInventoryAdjustmentAccountID), "[AccountNumber]")
    End Function

    Public Shared Function GetDictionaryByInventoryAdjustmentAccountID(ByVal strInventoryAdjustmentAccountID As String) As Dictionary(Of String, clsGXAccounts)
        Return GetDictionary("[InventoryAdjustmentAccountID] = " + DbStringFK(strInventoryAdjustmentAccountID), "")
    End Function

    Public Shared Function DeleteByInventoryAdjustmentAccountID(ByVal strInventoryAdjustmentAccountID As String) As Integer
        DeleteByInventoryAdjustmentAccountID = DeleteWhere("[InventoryAdjustmentAccountID] = " + DbStringFK(strInventoryAdjustmentAccountID))
    End Function

    Public Shared Function CountByPersonalAccountID(ByVal strPersonalAccountID As String) As Integer
        Return glbConnections.Connection.Count("[Accounts]", "[PersonalAccountID] = " + DbStringFK(strPersonalAccountID))
    End Function

    Public Shared Function GetListByPersonalAccountID(ByVal strPersonalAccountID As String) As List(Of clsGXAccounts)
        Return GetList("[PersonalAccountID] = " + DbStringFK(strPersonalAccountID), "[AccountNumber]")
    End Function

    Public Shared Function GetDictionaryByPersonalAccountID(ByVal strPersonalAccountID As String) As Dictionary(Of String, clsGXAccounts)
        Return GetDictionary("[PersonalAccountID] = " + DbStringFK(strPersonalAccountID), "")
    End Function

    Public Shared Function DeleteByPersonalAccountID(ByVal strPersonalAccountID As String) As Integer
        DeleteByPersonalAccountID = DeleteWhere("[PersonalAccountID] = " + DbStringFK(strPersonalAccountID))
    End Function

    Public Shared Function CountByT2042CodeID(ByVal strT2042CodeID As String) As Integer
        Return glbConnections.Connection.Count("[Accounts]", "[T2042CodeID] = " + DbStringFK(strT2042CodeID))
    End Function

    Public Shared Function GetListByT2042CodeID(ByVal strT2042CodeID As String) As List(Of clsGXAccounts)
        Return GetList("[T2042CodeID] = " + DbStringFK(strT2042CodeID), "[AccountNumber]")
    End Function

    Public Shared Function GetDictionaryByT2042CodeID(ByVal strT2042CodeID As String) As Dictionary(Of String, clsGXAccounts)
        Return GetDictionary("[T2042CodeID] = " + DbStringFK(strT2042CodeID), "")
    End Function

    Public Shared Function DeleteByT2042CodeID(ByVal strT2042CodeID As String) As Integer
        DeleteByT2042CodeID = DeleteWhere("[T2042CodeID] = " + DbStringFK(strT2042CodeID))
    End Function

    Public Shared Function CountByT1163CodeID(ByVal strT1163CodeID As String) As Integer
        Return glbConnections.Connection.Count("[Accounts]", "[T1163CodeID] = " + DbStringFK(strT1163CodeID))
    End Function

    Public Shared Function GetListByT1163CodeID(ByVal strT1163CodeID As String) As List(Of clsGXAccounts)
        Return GetList("[T1163CodeID] = " + DbStringFK(strT1163CodeID), "[AccountNumber]")
    End Function

    Public Shared Function GetDictionaryByT1163CodeID(ByVal strT1163CodeID As String) As Dictionary(Of String, clsGXAccounts)
        Return GetDictionary("[T1163CodeID] = " + DbStringFK(strT1163CodeID), "")
    End Function

    Public Shared Function DeleteByT1163CodeID(ByVal strT1163CodeID As String) As Integer
        DeleteByT1163CodeID = DeleteWhere("[T1163CodeID] = " + DbStringFK(strT1163CodeID))
    End Function

    Public Shared Function GetActiveListByCategory(ByVal inCategory As Integer) As List(Of clsGXAccounts)
        ' The category digits are joined to fixed suffixes, not multiplied. Category 3 gives
        ' 300000 to 399999, while category 12 gives 1200000 to 1299999.
        Dim strWhere As String = "AccountNumber >= " & inCategory.ToString & "00000 AND "
        strWhere += "AccountNumber <= " & inCategory.ToString & "99999"
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListByRange(ByVal intMinAccountNumber As Integer, ByVal intMaxAccountNumber As Integer) As List(Of clsGXAccounts)
        Dim strWhere As String = "AccountNumber >= " & intMinAccountNumber.ToString & " AND "
        strWhere += "AccountNumber <= " & intMaxAccountNumber.ToString
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListByRangeExcludeAccountNumberList(ByVal intMinAccountNumber As Integer, ByVal intMaxAccountNumber As Integer, ByVal lstExcludeIDs As List(Of String)) As List(Of clsGXAccounts)
        Dim strWhere As String = "AccountNumber >= " & intMinAccountNumber.ToString & " AND "
        strWhere += "AccountNumber <= " & intMaxAccountNumber.ToString
        Dim strExclusion As String = ExcludeAccountsSql(lstExcludeIDs)
        ' " AND " is added only when something is excluded, so the filter never ends in a dangling
        ' AND.
        If strExclusion <> String.Empty Then
            strWhere += " AND "
            strWhere += strExclusion
        End If
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListByTypeCode(ByVal strTypeCode As String) As List(Of clsGXAccounts)
        Dim strWhere As String = "TypeCode = " + DbString(strTypeCode)
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListPostableByTypeCode(ByVal strTypeCode As String) As List(Of clsGXAccounts)
        Dim strWhere As String = String.Empty
        strWhere += "TypeCode = " + DbString(strTypeCode) + " AND "
        strWhere += GetPostableSql()
        Return GetActiveList(strWhere)

    End Function

    Public Shared Function GetActiveListByTypeCodeExcludeAccountNumberList(ByVal strTypeCode As String, ByVal lstExcludeIDs As List(Of String)) As List(Of clsGXAccounts)
        Dim strWhere As String = "TypeCode = " + DbString(strTypeCode)
        Dim strExclusion As String = ExcludeAccountsSql(lstExcludeIDs)
        If strExclusion <> String.Empty Then
            strWhere += " AND "
            strWhere += strExclusion
        End If
        Return GetActiveList(strWhere)
    End Function

    ' ****************************************************************
    ' GetActiveListExcludeAccountNumberList
    ' Return all money-type accounts excluding the listed ones
    ' Used for Assigning Override Basis, can use other exclusion functions now.
    Public Shared Function GetActiveListExcludeAccountNumberList(ByVal lstExcludeIDs As List(Of String)) As List(Of clsGXAccounts)
        ' With an empty list the filter is empty, so every active account comes back, subject to
        ' the parent rule in GetActiveList.
        Dim strWhere As String = ExcludeAccountsSql(lstExcludeIDs)
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListInventoryDetail() As List(Of clsGXAccounts)

        Dim strWhere As String

        ' Accounts whose AgriStabilityCommodityType is set.
        strWhere = "AgriStabilityCommodityType Is Not Null"

        Return GetActiveList(strWhere)

    End Function

    Public Shared Function GetActiveListBookValue() As List(Of clsGXAccounts)

        Dim strWhere As String

        ' Accounts used as a BookValueAccountID in CCASchedule.
        strWhere = "[AccountID] IN (SELECT [BookValueAccountID] FROM [CCASchedule])"

        Return GetActiveList(strWhere)

    End Function

    Public Shared Function GetActiveListSubAccounts(ByVal intAccountNumber As Integer) As List(Of clsGXAccounts)
        ' Matches accounts sharing every digit above the last two, minus the account itself. For
        ' 512300, intAccountNumber \ 100 is 5123, so 512301 to 512399 qualify and 512300 is
        ' dropped.
        Dim strWhere As String = "FLOOR(AccountNumber / 100) = " & utlData.DbString(intAccountNumber \ 100)
        strWhere &= " AND AccountNumber <> " & utlData.DbString(intAccountNumber)
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListPostableByDescription(ByVal strDescription As String) As List(Of clsGXAccounts)
        Dim strWhere As String = GetPostableSql()
        ' LIKE with a trailing % makes this a prefix match: "Hay" finds both "Hay" and "Haylage".
        ' A % or _ inside strDescription also acts as a wildcard.
        strWhere += " AND Description LIKE " & DbString(strDescription & "%")
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListPostableByDescriptionTypeCode(ByVal strDescription As String, ByVal strTypeCode As String) As List(Of clsGXAccounts)
        Dim strErr As String = String.Empty
        Dim strWhere As String = GetPostableSql()
        ' Same prefix match as GetActiveListPostableByDescription, narrowed further to one
        ' TypeCode.
        strWhere += " AND Description LIKE " & DbString(strDescription & "%")
        strWhere += " AND TypeCode = " & DbString(strTypeCode)
        Return GetActiveList(strWhere)
    End Function

    ' ************************************************************************
    ' GetActiveList
    ' Return a List of the active accounts which match the given filter, as well as any non-postable accounts

    Private Shared Function GetActiveList(ByVal strWhere As String) As List(Of clsGXAccounts)

        ' determine the where filter
        If strWhere = String.Empty Then
            ' An empty filter, such as the one an empty exclusion list produces, leaves IsActive
            ' as the only condition ahead of the class rule.
            strWhere = "IsActive = " + DbString(True)
        Else
            ' The caller's filter is wrapped in parentheses so that an OR inside it cannot get
            ' round the IsActive and class conditions added after it.
            strWhere = "(" + strWhere + ") AND IsActive = " + DbString(True)
        End If

        ' add a filter so that only active accounts and inactive parents of active accounts are returned
        strWhere += " AND ("

        ' A ClassCode "P" account passes only when some active account names it as
        ' ParentAccountID. Every other class passes on IsActive alone. Because the IsActive test
        ' is ANDed over the whole filter, a "P" account must also be active itself to appear. A
        ' row whose ClassCode is NULL satisfies neither branch under SQL comparison rules and is
        ' left out.
        strWhere += "([ClassCode] <> " + DbString("P") + ")"
        strWhere += " OR "
        strWhere += "([ClassCode] = " + DbString("P") + " AND "
        strWhere += "[AccountID] IN (SELECT [ParentAccountID] FROM [Accounts] WHERE [IsActive] = " + DbString(True) + "))"

        strWhere += ")"

        ' Results are always sorted by AccountNumber; callers of GetActiveList cannot choose the
        ' order.
        Return GetList(strWhere, "AccountNumber")

    End Function

    Public Shared Function GetListWithCommodities(ByVal blnActive As Boolean?) As List(Of clsGXAccounts)
        Dim strWhere As String

        ' Only accounts with a commodity type that appear at least once in TransactionDetails.
        ' Passing Nothing for blnActive returns active and inactive accounts alike.
        strWhere = " [AgristabilityCommodityType] IS NOT NULL "
        strWhere += " AND [AccountID] IN (SELECT [AccountID] FROM [TransactionDetails]) "

        If blnActive IsNot Nothing Then
            strWhere += " AND [IsActive] = " + DbString(blnActive.Value)
        End If

        Return GetList(strWhere, "AccountNumber")

    End Function

    Private Shared Function ExcludeAccountsSql(ByVal lstExcludeIDs As List(Of String)) As String
        ' An empty list yields an empty string, which each caller checks before adding " AND ".
        ' Passing Nothing throws on Count.
        If lstExcludeIDs.Count = 0 Then
            ExcludeAccountsSql = String.Empty
        Else
            Dim strWhere As String = "("
            Dim intPosition As Integer = 0
            For Each strExcludeID As String In lstExcludeIDs
                strWhere += "AccountID <> " & utlData.DbString(strExcludeID)
                intPosition += 1
                ' A running count finds where the current ID sits so that only the last entry closes the
                ' group. Two IDs give "(AccountID <> x AND AccountID <> y ) ".
                If intPosition = lstExcludeIDs.Count Then
                    strWhere += " ) "
                Else
                    strWhere += " AND "
                End If
            Next
            ExcludeAccountsSql = strWhere
        End If
    End Function

    Public Shared Function GetListByCategory(ByVal iCategory As Integer) As List(Of clsGXAccounts)
        Dim strWhere As String
        ' Same text-built range as GetActiveListByCategory, but inactive accounts are included and
        ' the parent rule of GetActiveList is not applied.
        strWhere = "AccountNumber >= " & iCategory.ToString & "00000 AND "
        strWhere += "AccountNumber <= " & iCategory.ToString & "99999"
        Return GetList(strWhere, "AccountNumber")
    End Function

    Public Shared Function GetListByType(ByVal strTypecode As String, Optional ByVal blnPostable As Boolean = False) As List(Of clsGXAccounts)
        Dim strWhere As String = "[TypeCode] = " + DbString(strTypecode)
        If blnPostable Then
            strWhere += " AND " + GetPostableSql()
        End If
        Return GetList(strWhere, "[AccountNumber]")
    End Function

    Public Shared Function GetListByAccountNumberBase(ByVal intAccountNumberBase As Integer) As List(Of clsGXAccounts)
        ' numbers to do the range and base calculations - both should work with 1 or more digits in the base
        Dim intAccountNumberFloor As Integer = intAccountNumberBase * 100
        ' For base 5123 the range is 512300 to 512399 inclusive, and the next line drops 512300
        ' itself, leaving only the sub-accounts. Base 5 gives 500 to 599 minus 500.
        Dim intAccountNumberCeiling As Integer = (intAccountNumberBase + 1) * 100 - 1
        Dim strWhere As String = "(AccountNumber Between " & intAccountNumberFloor.ToString & " AND " & intAccountNumberCeiling.ToString & ") AND "
        strWhere += "AccountNumber <> " & intAccountNumberFloor.ToString
        Return GetList(strWhere, "[AccountNumber]")
    End Function

    Public Shared Function GetDescriptionListPostableByTypeCode(ByVal strTypeCode As String) As List(Of String)

        Dim strCmd As String = String.Empty

        strCmd = "SELECT DISTINCT [Description] FROM [Accounts] "
        strCmd += "WHERE "
        strCmd += GetPostableSql() + " AND TypeCode = " + DbString(strTypeCode) + " "
        strCmd += "ORDER BY [Description]"

        Return glbConnections.Connection.GetStringList(strCmd)

    End Function

    Private Shared Function GetPostableSql() As String
        ' Postable means ClassCode D or S. The padding spaces let callers join it to other text
        ' without adding their own.
        Return " ([ClassCode] = " + DbString("D") + " OR [ClassCode] = " + DbString("S") + ") "
    End Function

    Public Shared Function CountByT1163CodeIDTypeCode(ByVal strT1163CodeID As String, ByVal strTypeCode As String) As Integer
        Return Count("[T1163CodeID] = " + DbStringFK(strT1163CodeID) + " AND " + "[TypeCode] = " + DbString(strTypeCode))
    End Function

    Public Shared Function GetInventoryAdjustmentAccountIDs() As List(Of String)
        Dim strCmd As String = "SELECT DISTINCT [AccountID] "
        strCmd += "FROM [Accounts] "
        strCmd += "WHERE [TypeCode] = " + DbString("J")
        Return glbConnections.Connection.GetStringList(strCmd)
    End Function

    Public Shared Function GetAccountIDsUsedAsCashOnHand() As List(Of String)
        Dim strCmd As String = "SELECT DISTINCT [AccountId] FROM [ACCOUNTS] "
        ' LIKE '%B%' matches a B anywhere in CashFlowSections.
        strCmd += "WHERE [CashFlowSections] like '%B%'"
        Return glbConnections.Connection.GetStringList(strCmd)
    End Function

    Public Shared Function GetUniqueAccountDescriptionsAsListItemsByType(ByVal strTypeCode As String) As List(Of GARDENIA.AEListItemString)
        Dim lstUniqueAccountDescriptionsByType As New List(Of GARDENIA.AEListItemString)
        For Each strDescription As String In prvGXAccounts.GetDescriptionListPostableByTypeCode(strTypeCode)
            lstUniqueAccountDescriptionsByType.Add(New GARDENIA.AEListItemString(strDescription, strDescription))
        Next
        Return lstUniqueAccountDescriptionsByType
    End Function

    Public Shared Function GetListOpeningBalances() As List(Of clsGXAccounts)
        ' Accounts numbered below 400000, without the current earnings account and without
        ' TypeCode P or D. The excluded AccountID is read from the settings each time this runs.
        GetListOpeningBalances = GetList("[AccountNumber] < " + DbString(400000) + " AND " + _
            "[AccountID] <> " + DbString(mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID) + " AND " + _
            "[TypeCode] <> " + DbString("P") + " AND " + _
            "[TypeCode] <> " + DbString("D"), _
            "[AccountNumber]")
    End Function

    Public Shared Function GetArrayListAll() As ArrayList
        GetArrayListAll = GetArrayList("", "")
    End Function

    Public Shared Function GetByDescription(ByVal strDescription As String) As clsGXAccounts
        ' Exact match on Description. Descriptions are not keys, so when they are duplicated the
        ' last row read is returned.
        Dim obj As clsGXAccounts = Nothing  ' the object to be returned
        Dim rdr As clsDbReader              ' populated with Accounts
        Dim strAcctName As String = String.Empty    '30Oct05

        ' get the table of items
        rdr = GetDataReader("[Description] = " + DbString(strDescription), "")

        ' read and return until end of data
        Do While rdr.Read()
            ' map to the object
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        ' return OK
        Return obj

    End Function


    Public Shared Function GetAccountListByNoEnterprises() As List(Of clsGXAccounts)
        ' Postable accounts of TypeCode I, E or J that have no EnterpriseSplits row.
        GetAccountListByNoEnterprises = GetList(GetIsPostableIncExpWhere() + " AND NOT EXISTS (SELECT NULL FROM [EnterpriseSplits] WHERE [EnterpriseSplits].[AccountID] = [Accounts].[AccountID])", _
            "[AccountNumber]")
    End Function

    ' ***************************************************************
    ' Acct list by no T1163Code
    ' 
    Public Shared Function GetAccountListByNoT1163() As List(Of clsGXAccounts)
        ' Accounts of type I/E do not need parameters
        GetAccountListByNoT1163 = GetList(GetIsPostableIncExpWhere() + _
            " AND [T1163CodeID] IS NULL AND [TypeCode] <> " + DbString("J"),
            "[AccountNumber]")
        ' ----------------------------------------------------------------
        ' Removal of asset accounts from incomplete check
        ' GROUPED T1163 report sets  removed code securing Asset accounts
        ' Decided that code is Not "protected"
        ' ----------------------------------------------------------------
    End Function

    ' ***************************************************************
    ' Acct list by no T2042Code
    ' Retrieves List of Income and Expense postable accounts lacking a T2042 code
    Public Shared Function GetAccountListByNoT2042() As List(Of clsGXAccounts)
        ' Accounts of type I/E do not need parameters
        GetAccountListByNoT2042 = GetList(GetIsPostableIncExpWhere() + _
            " AND [T2042CodeID] IS NULL AND [TypeCode] <> " + DbString("J"), _
            "[AccountNumber]")
        ' ----------------------------------------------------------------
        ' Removal of asset accounts from incomplete check
        ' GROUPED T2042 report sets  removed code securing Asset accounts
        ' Decided that code is Not "protected"
        ' ----------------------------------------------------------------
    End Function

    ' ***************************************************************
    ' GetIsPostableIncExpWhere
    ' Retrieves List of Income and Expense postable accounts
    Private Shared Function GetIsPostableIncExpWhere() As String
        ' return all of the i/e accounts which are postable
        GetIsPostableIncExpWhere = "([TypeCode] = " + DbString("I") + " OR " + _
            "[TypeCode] = " + DbString("E") + " OR " + _
            "[TypeCode] = " + DbString("J") + ") AND " + _
                    "([ClassCode] = " + DbString("D") + " OR " + _
                    "[ClassCode] = " + DbString("S") + ") "
    End Function


End Class
