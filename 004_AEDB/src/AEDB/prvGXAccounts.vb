' Builds SQL text by string concatenation for the [Accounts] table, runs it through
' glbConnections.Connection, and maps each result row onto a clsGXAccounts object. Every read of
' whole rows goes through GetSelectString, whose column order must match the ordinal indexes in
' MapToObject. The list, dictionary and hashtable builders all wrap GetDataReader. Writes are
' keyed by [AccountID]: Insert fills missing IDs with new GUIDs, Update and DeleteByKey target the
' matching row, and Delete first removes dependent rows in other tables before the account itself.
' The GetActiveList family adds active and parent-account filters to caller conditions, and
' GetPostableSql supplies a shared ClassCode filter.
Namespace AEDB
	
Friend Class prvGXAccounts
	
	''' <summary>
	''' Adds one account row and returns the result of Connection.Execute, which QuickInsert treats
	''' as a row count. obj is passed ByRef and its RowID and AccountID are set in place when empty,
	''' so the caller sees the generated GUIDs afterwards.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXAccounts) As Integer
	
		Dim strSql As String
		' Only empty IDs are replaced, and a caller-supplied ID is kept as is. Inserting the same
		' object twice without clearing it therefore reuses the same keys.
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
		If obj.AccountID = String.Empty Then obj.AccountID = glbConnections.Connection.GetGuid
		' The column list and the VALUES list are matched purely by position. A new column must go
		' in the same place in both lists, and also in Update, GetSelectString and MapToObject.
		strSql = "INSERT INTO [Accounts] ("
		strSql = strSql & "[RowID],"
		strSql = strSql & "[AccountID],"
		strSql = strSql & "[AccountNumber],"
		strSql = strSql & "[Description],"
		strSql = strSql & "[ClassCode],"
		strSql = strSql & "[TypeCode],"
		strSql = strSql & "[ParentAccountID],"
		strSql = strSql & "[QuantityLabel],"
		strSql = strSql & "[InventoryAccountID],"
		strSql = strSql & "[InventoryAdjustmentAccountID],"
		strSql = strSql & "[PersonalAccountID],"
		strSql = strSql & "[PercentBusiness],"
		strSql = strSql & "[GSTUsed],"
		strSql = strSql & "[PSTUsed],"
		strSql = strSql & "[T2042CodeID],"
		strSql = strSql & "[T1163CodeID],"
		strSql = strSql & "[CashFlowSections],"
		strSql = strSql & "[FMPROFarmPlanSection],"
		strSql = strSql & "[ExpenseCategory],"
		strSql = strSql & "[NextChequeNumber],"
		strSql = strSql & "[AgriStabilityCommodityType],"
		strSql = strSql & "[IsActive]) VALUES ("
		strSql = strSql & utlData.DbString(obj.RowID) & ","
		strSql = strSql & utlData.DbString(obj.AccountID) & ","
		strSql = strSql & utlData.DbString(obj.AccountNumber) & ","
		strSql = strSql & utlData.DbString(obj.Description) & ","
		strSql = strSql & utlData.DbString(obj.ClassCode) & ","
		strSql = strSql & utlData.DbString(obj.TypeCode) & ","
		' Link columns go through DbStringFK rather than DbString, the same encoding the CountBy
		' and GetListBy filters below use for those columns.
		strSql = strSql & utlData.DbStringFK(obj.ParentAccountID) & ","
		strSql = strSql & utlData.DbString(obj.QuantityLabel) & ","
		strSql = strSql & utlData.DbStringFK(obj.InventoryAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.InventoryAdjustmentAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.PersonalAccountID) & ","
		strSql = strSql & utlData.DbString(obj.PercentBusiness) & ","
		strSql = strSql & utlData.DbString(obj.GSTUsed) & ","
		strSql = strSql & utlData.DbString(obj.PSTUsed) & ","
		strSql = strSql & utlData.DbStringFK(obj.T2042CodeID) & ","
		strSql = strSql & utlData.DbStringFK(obj.T1163CodeID) & ","
		strSql = strSql & utlData.DbString(obj.CashFlowSections) & ","
		strSql = strSql & utlData.DbStringFK(obj.FMPROFarmPlanSection) & ","
		strSql = strSql & utlData.DbString(obj.ExpenseCategory) & ","
		strSql = strSql & utlData.DbString(obj.NextChequeNumber) & ","
		strSql = strSql & utlData.DbStringFK(obj.AgriStabilityCommodityType) & ","
		strSql = strSql & utlData.DbString(obj.IsActive) & ");"

		Return glbConnections.Connection.Execute(strSql)

	End Function
	
	''' <summary>
	''' Rewrites every non-key column of the row whose AccountID matches obj. RowID and AccountID
	''' themselves are never written here, so changing AccountID on obj makes the statement target a
	''' different row.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXAccounts) As Integer
	
		Dim strSql As String
		strSql = "UPDATE [Accounts] SET "
		strSql = strSql & "[AccountNumber] = " & utlData.DbString(obj.AccountNumber) & ","
		strSql = strSql & "[Description] = " & utlData.DbString(obj.Description) & ","
		strSql = strSql & "[ClassCode] = " & utlData.DbString(obj.ClassCode) & ","
		strSql = strSql & "[TypeCode] = " & utlData.DbString(obj.TypeCode) & ","
		strSql = strSql & "[ParentAccountID] = " & utlData.DbStringFK(obj.ParentAccountID) & ","
		strSql = strSql & "[QuantityLabel] = " & utlData.DbString(obj.QuantityLabel) & ","
		strSql = strSql & "[InventoryAccountID] = " & utlData.DbStringFK(obj.InventoryAccountID) & ","
		strSql = strSql & "[InventoryAdjustmentAccountID] = " & utlData.DbStringFK(obj.InventoryAdjustmentAccountID) & ","
		strSql = strSql & "[PersonalAccountID] = " & utlData.DbStringFK(obj.PersonalAccountID) & ","
		strSql = strSql & "[PercentBusiness] = " & utlData.DbString(obj.PercentBusiness) & ","
		strSql = strSql & "[GSTUsed] = " & utlData.DbString(obj.GSTUsed) & ","
		strSql = strSql & "[PSTUsed] = " & utlData.DbString(obj.PSTUsed) & ","
		strSql = strSql & "[T2042CodeID] = " & utlData.DbStringFK(obj.T2042CodeID) & ","
		strSql = strSql & "[T1163CodeID] = " & utlData.DbStringFK(obj.T1163CodeID) & ","
		strSql = strSql & "[CashFlowSections] = " & utlData.DbString(obj.CashFlowSections) & ","
		strSql = strSql & "[FMPROFarmPlanSection] = " & utlData.DbStringFK(obj.FMPROFarmPlanSection) & ","
		strSql = strSql & "[ExpenseCategory] = " & utlData.DbString(obj.ExpenseCategory) & ","
		strSql = strSql & "[NextChequeNumber] = " & utlData.DbString(obj.NextChequeNumber) & ","
		strSql = strSql & "[AgriStabilityCommodityType] = " & utlData.DbStringFK(obj.AgriStabilityCommodityType) & ","
		' The last assignment has no trailing comma because GetPkWhereClause appends the WHERE
		' clause directly after it.
		strSql = strSql & "[IsActive] = " & utlData.DbString(obj.IsActive)
		strSql = strSql & GetPkWhereClause(obj)

		Return glbConnections.Connection.Execute(strSql)

	End Function

	''' <summary>
	''' Builds the normal SELECT and then replaces its first seven characters, which are exactly
	''' "SELECT " with its space, to produce a TOP query. For intRows 5 the result starts "SELECT
	''' TOP(5) [RowID], ...". Changing the opening text of the two-argument overload would break
	''' this offset.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

		Dim strSql As String
		strSql = GetSelectString(strWhere, strOrderBy)
		strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)
		Return strSql

	End Function

	''' <summary>
	''' This is the only source of the column list for whole-row reads, and its order fixes the
	''' ordinals 0 to 21 used by MapToObject. strWhere and strOrderBy are raw SQL fragments without
	''' their keywords, and an empty fragment leaves that clause out.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
	

		Dim strSql As String
		strSql = "SELECT "
		strSql = strSql & "[RowID], [AccountID], [AccountNumber], [Description], [ClassCode], [TypeCode], [ParentAccountID], [QuantityLabel], [InventoryAccountID], [InventoryAdjustmentAccountID], [PersonalAccountID], [PercentBusiness], [GSTUsed], [PSTUsed], [T2042CodeID], [T1163CodeID], [CashFlowSections], [FMPROFarmPlanSection], [ExpenseCategory], [NextChequeNumber], [AgriStabilityCommodityType], [IsActive] "
		strSql = strSql & "FROM [Accounts]"
		
		If Len(strWhere) > 0 Then strSql = strSql & " WHERE " & strWhere
		If Len(strOrderBy) > 0 Then strSql = strSql & " ORDER BY " & strOrderBy
		
		Return strSql

	End Function

	''' <summary>
	''' Counts rows with the given AccountID through Count and reports whether at least one matched.
	''' </summary>
	Public Shared Function Exists(strAccountID As String) As Boolean

		Dim strWhere As String = String.Empty
		strWhere = "[AccountID] = " & utlData.DbString(strAccountID)
		Return (Count(strWhere) > 0)

	End Function

	''' <summary>
	''' strWhere is a raw condition passed to Connection.Count. An empty string counts the whole
	''' table, which is what CountAll relies on.
	''' </summary>
	Public Shared Function Count(strWhere As String) As Integer

		Return glbConnections.Connection.Count("[Accounts]", strWhere)

	End Function

	''' <summary>
	''' Returns the clause with its leading space and the WHERE keyword, so it can be appended
	''' straight after Update's last assignment.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXAccounts) As String

	  Dim strWhere As String
	  strWhere = " WHERE "
	  strWhere = strWhere & "[AccountID] = " & utlData.DbString(obj.AccountID)
	  Return strWhere

	End Function

	''' <summary>
	''' Returns an open reader that the caller must Close, as the builders below do after their read
	''' loops.
	''' </summary>
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader

		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

	End Function
	
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader

		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

	End Function

	Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet

		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

	End Function

	''' <summary>
	''' Copies the current row into a new clsGXAccounts by ordinal, so each index must equal the
	''' position of its column in GetSelectString. Call it only after rdr.Read has returned True.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAccounts

		Dim obj As New clsGXAccounts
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
		Return obj

	End Function

	''' <summary>
	''' Returns the same object, now carrying any generated IDs, when validation passes and Insert
	''' reports more than zero. Otherwise it returns Nothing, and the caller cannot tell which step
	''' failed.
	''' </summary>
	Public Shared Function QuickInsert(ByRef obj As clsGXAccounts) As clsGXAccounts

		If Not obj.IsValidForInsertUpdateGen Then Return Nothing
		If Insert(obj) > 0 Then Return obj
		Return Nothing

	End Function
	
	''' <summary>
	''' Keys each object by GetListKey. Hashtable.Add throws on a repeated key, so two rows with the
	''' same list key make the call fail.
	''' </summary>
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable

		Dim rdr As clsDbReader
		Dim obj As clsGXAccounts
		Dim hshResult As Hashtable
		hshResult = New Hashtable
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
			hshResult.Add(obj.GetListKey(), obj)
		Loop
		rdr.Close()

		Return hshResult

	End Function

	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList

		Dim rdr As clsDbReader
		Dim obj As clsGXAccounts
		Dim lst As ArrayList
		lst = New ArrayList
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
			lst.Add(obj)
		Loop
		rdr.Close()

		Return lst

	End Function

	''' <summary>
	''' Most queries in this class load their rows here. The Finally block closes the reader even if
	''' mapping a row throws.
	''' </summary>
	Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXAccounts)

		Dim rdr As clsDbReader
		Dim lst As List(Of clsGXAccounts)
		lst = New List(Of clsGXAccounts)
		rdr = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read
				lst.Add(MapToObject(rdr))
			Loop
		Finally
			rdr.Close()
		End Try

		Return lst

	End Function

	''' <summary>
	''' Works like GetList but is limited to intRows rows through the TOP overload of
	''' GetSelectString. Which rows are kept depends on strOrderBy.
	''' </summary>
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXAccounts)

		Dim rdr As clsDbReader
		Dim lst As List(Of clsGXAccounts)
		lst = New List(Of clsGXAccounts)
		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read
			lst.Add(MapToObject(rdr))
		Loop
		rdr.Close()

		Return lst

	End Function

	Public Shared Function GetListAll() As List(Of clsGXAccounts)

		Return GetList("", "[AccountNumber]")

	End Function
	
	''' <summary>
	''' Dictionary.Add throws ArgumentException when two rows give the same GetListKey value.
	''' </summary>
	Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXAccounts)

		Dim rdr As clsDbReader
		Dim obj As clsGXAccounts
		Dim dct As Dictionary(Of String, clsGXAccounts)
		dct = New Dictionary(Of String, clsGXAccounts)
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
			dct.Add(obj.GetListKey(), obj)
		Loop
		rdr.Close()

		Return dct

	End Function

	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXAccounts)

		Return GetDictionary("", "[AccountNumber]")

	End Function

	Public Shared Function CountAll() As Integer

		Return Count("")

	End Function

	''' <summary>
	''' Returns Nothing for an empty ID without querying the database. If several rows match, the
	''' loop overwrites obj each time, so the last row read wins. No match returns Nothing.
	''' </summary>
	Public Shared Function GetByKey(strAccountID As String) As clsGXAccounts
	
	  Dim obj As clsGXAccounts = Nothing
	  Dim rdr As clsDbReader	
	  Dim strSql As String = String.Empty

	  If strAccountID = String.Empty Then Return Nothing
	  ' The filter is passed without ordering, so with multiple matches the row returned is
	  ' whichever the reader yields last.
	  strSql = "[AccountID] = " & utlData.DbString(strAccountID)
	
	  rdr = GetDataReader(strSql, "")
	  Do While rdr.Read
		obj = MapToObject(rdr)
	  Loop
	  rdr.Close
	  Return obj
	
	End Function
	
	''' <summary>
	''' Matches on the numeric account number. As in GetByKey, it returns the last matching row, or
	''' Nothing when none matches.
	''' </summary>
	Public Shared Function GetByAccountNumber(intAccountNumber As Integer) As clsGXAccounts
	
		Dim obj As clsGXAccounts = Nothing
		Dim rdr As clsDbReader	
		Dim strSql As String = String.Empty

		strSql = "[AccountNumber] = " & utlData.DbString(intAccountNumber)

		rdr = GetDataReader(strSql, "")
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close
		Return obj
		
	End Function
	
	''' <summary>
	''' Unlike GetByKey, an empty RowID is still sent as a query.
	''' </summary>
	Public Shared Function GetByRowID(strRowID As String) As clsGXAccounts
	
		Dim obj As clsGXAccounts = Nothing
		Dim rdr As clsDbReader	
		Dim strSql As String = String.Empty

		strSql = "[RowID] = " & utlData.DbString(strRowID)

		rdr = GetDataReader(strSql, "")
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close
		Return obj
		
	End Function
	
	''' <summary>
	''' Kept private so callers go through Delete, which clears dependent rows first.
	''' </summary>
	Private Shared Function DeleteByKey(strAccountID As String) As Integer
	
	  Dim strSql As String
	  strSql = "DELETE FROM [Accounts] WHERE "
	  strSql = strSql & "[AccountID] = " & utlData.DbString(strAccountID)
	  Return glbConnections.Connection.Execute(strSql)
	
	End Function

	''' <summary>
	''' Removes rows in seven related tables that refer to this AccountID, then deletes the account
	''' row itself. Only the final DeleteByKey result is returned, so the dependent deletions do not
	''' add to the count.
	''' </summary>
	Public Shared Function Delete(ByRef obj As clsGXAccounts) As Integer

        prvGXAccountComparisonReportData.DeleteByAccountID(obj.AccountID)
        prvGXEnterpriseSplits.DeleteByAccountID(obj.AccountID)

		prvGXReportFilterAccounts.DeleteByAccountID(obj.AccountID)
		prvGXCashFlow.DeleteByAccountID(obj.AccountID)
		prvGXBudget.DeleteByAccountID(obj.AccountID)
		prvGXAgriStabilityAcresPlanted.DeleteByAccountID(obj.AccountID)
        prvGXAccountFairMarketValues.DeleteByAccountID(obj.AccountID)

		' The account row is deleted last, after every dependent row that refers to it is already
		' gone.
		Return DeleteByKey(obj.AccountID)

	End Function

	''' <summary>
	''' Loads the matching accounts first and deletes them one at a time through Delete, so each
	''' gets the same cascading cleanup. An empty strWhere matches every row, which is how DeleteAll
	''' works.
	''' </summary>
	Public Shared Function DeleteWhere(strWhere As String) As Integer

		Dim lst As List(Of clsGXAccounts)
		Dim obj As clsGXAccounts
		Dim intRowCount As Integer
		lst = GetList(strWhere, "")
		For Each obj In lst
			intRowCount += Delete(obj)
		Next
		Return intRowCount

	End Function

	Public Shared Function DeleteAll() As Integer

		Return DeleteWhere("")

	End Function

	Public Shared Function GetUniqueQuantityLabelsAsListItems() As List(Of agxListItemString)
		Return glbConnections.Connection.GetUniqueAsListItems("[Accounts]", "[QuantityLabel]")
	End Function

	''' <summary>
	''' Renames a quantity label on every account that uses strFrom, with one Update per account. It
	''' returns False at the first account that fails validation or whose Update returns 0. Accounts
	''' processed before that point keep the new label.
	''' </summary>
	Public Shared Function UpdateUniqueQuantityLabel(strFrom As String, strTo As String) As Boolean

		Dim obj As clsGXAccounts
		Dim lst As List(Of clsGXAccounts)
		lst = GetList("[QuantityLabel] = " & utlData.DbString(strFrom), "")
		' No order is passed to GetList, so the accounts are processed in whatever order the
		' reader returns them.
		For Each obj In lst
			obj.QuantityLabel = strTo
			If Not obj.IsValidForInsertUpdateGen() Then Return False
			If Update(obj) = 0 Then Return False
		Next
		Return True

	End Function

	''' <summary>
	''' The CountBy, GetListBy, GetDictionaryBy and DeleteBy groups that follow each filter on one
	''' link column encoded with DbStringFK. That matches how Insert and Update write those columns.
	''' </summary>
	Public Shared Function CountByParentAccountID(strParentAccountID As String) As Integer
	
		Return glbConnections.Connection.Count("[Accounts]", "[ParentAccountID] = " & utlData.DbStringFK(strParentAccountID))
	
	End Function

	Public Shared Function GetListByParentAccountID(strParentAccountID As String) As List(Of clsGXAccounts)
	
		' The list variants sort by AccountNumber, while the dictionary variants pass no order.
		Return GetList("[ParentAccountID] = " & utlData.DbStringFK(strParentAccountID), "[AccountNumber]")
	
	End Function
	
	Public Shared Function GetDictionaryByParentAccountID(strParentAccountID As String) As Dictionary(Of String, clsGXAccounts)
	
		Return GetDictionary("[ParentAccountID] = " & utlData.DbStringFK(strParentAccountID), "")
	
	End Function

	''' <summary>
	''' Goes through DeleteWhere, so each matching account is removed together with its dependent
	''' rows.
	''' </summary>
	Public Shared Function DeleteByParentAccountID(strParentAccountID As String) As Integer
	
		Return DeleteWhere("[ParentAccountID] = " & utlData.DbStringFK(strParentAccountID))
	
	End Function

	Public Shared Function CountByInventoryAccountID(strInventoryAccountID As String) As Integer
	
		Return glbConnections.Connection.Count("[Accounts]", "[InventoryAccountID] = " & utlData.DbStringFK(strInventoryAccountID))
	
	End Function

	Public Shared Function GetListByInventoryAccountID(strInventoryAccountID As String) As List(Of clsGXAccounts)
	
		Return GetList("[InventoryAccountID] = " & utlData.DbStringFK(strInventoryAccountID), "[AccountNumber]")
	
	End Function
	
	Public Shared Function GetDictionaryByInventoryAccountID(strInventoryAccountID As String) As Dictionary(Of String, clsGXAccounts)
	
		Return GetDictionary("[InventoryAccountID] = " & utlData.DbStringFK(strInventoryAccountID), "")
	
	End Function

	Public Shared Function DeleteByInventoryAccountID(strInventoryAccountID As String) As Integer
	
		Return DeleteWhere("[InventoryAccountID] = " & utlData.DbStringFK(strInventoryAccountID))
	
	End Function

	Public Shared Function CountByInventoryAdjustmentAccountID(strInventoryAdjustmentAccountID As String) As Integer
	
		Return glbConnections.Connection.Count("[Accounts]", "[InventoryAdjustmentAccountID] = " & utlData.DbStringFK(strInventoryAdjustmentAccountID))
	
	End Function

	Public Shared Function GetListByInventoryAdjustmentAccountID(strInventoryAdjustmentAccountID As String) As List(Of clsGXAccounts)
	
		Return GetList("[InventoryAdjustmentAccountID] = " & utlData.DbStringFK(strInventoryAdjustmentAccountID), "[AccountNumber]")
	
	End Function
	
	Public Shared Function GetDictionaryByInventoryAdjustmentAccountID(strInventoryAdjustmentAccountID As String) As Dictionary(Of String, clsGXAccounts)
	
		Return GetDictionary("[InventoryAdjustmentAccountID] = " & utlData.DbStringFK(strInventoryAdjustmentAccountID), "")
	
	End Function

	Public Shared Function DeleteByInventoryAdjustmentAccountID(strInventoryAdjustmentAccountID As String) As Integer
	
		Return DeleteWhere("[InventoryAdjustmentAccountID] = " & utlData.DbStringFK(strInventoryAdjustmentAccountID))
	
	End Function

	Public Shared Function CountByPersonalAccountID(strPersonalAccountID As String) As Integer
	
		Return glbConnections.Connection.Count("[Accounts]", "[PersonalAccountID] = " & utlData.DbStringFK(strPersonalAccountID))
	
	End Function

	Public Shared Function GetListByPersonalAccountID(strPersonalAccountID As String) As List(Of clsGXAccounts)
	
		Return GetList("[PersonalAccountID] = " & utlData.DbStringFK(strPersonalAccountID), "[AccountNumber]")
	
	End Function
	
	Public Shared Function GetDictionaryByPersonalAccountID(strPersonalAccountID As String) As Dictionary(Of String, clsGXAccounts)
	
		Return GetDictionary("[PersonalAccountID] = " & utlData.DbStringFK(strPersonalAccountID), "")
	
	End Function

	Public Shared Function DeleteByPersonalAccountID(strPersonalAccountID As String) As Integer
	
		Return DeleteWhere("[PersonalAccountID] = " & utlData.DbStringFK(strPersonalAccountID))
	
	End Function

	Public Shared Function CountByT2042CodeID(strT2042CodeID As String) As Integer
	
		Return glbConnections.Connection.Count("[Accounts]", "[T2042CodeID] = " & utlData.DbStringFK(strT2042CodeID))
	
	End Function

	Public Shared Function GetListByT2042CodeID(strT2042CodeID As String) As List(Of clsGXAccounts)
	
		Return GetList("[T2042CodeID] = " & utlData.DbStringFK(strT2042CodeID), "[AccountNumber]")
	
	End Function
	
	Public Shared Function GetDictionaryByT2042CodeID(strT2042CodeID As String) As Dictionary(Of String, clsGXAccounts)
	
		Return GetDictionary("[T2042CodeID] = " & utlData.DbStringFK(strT2042CodeID), "")
	
	End Function

	Public Shared Function DeleteByT2042CodeID(strT2042CodeID As String) As Integer
	
		Return DeleteWhere("[T2042CodeID] = " & utlData.DbStringFK(strT2042CodeID))
	
	End Function

	Public Shared Function CountByT1163CodeID(strT1163CodeID As String) As Integer
	
		Return glbConnections.Connection.Count("[Accounts]", "[T1163CodeID] = " & utlData.DbStringFK(strT1163CodeID))
	
	End Function

	Public Shared Function GetListByT1163CodeID(strT1163CodeID As String) As List(Of clsGXAccounts)
	
		Return GetList("[T1163CodeID] = " & utlData.DbStringFK(strT1163CodeID), "[AccountNumber]")
	
	End Function
	
	Public Shared Function GetDictionaryByT1163CodeID(strT1163CodeID As String) As Dictionary(Of String, clsGXAccounts)
	
		Return GetDictionary("[T1163CodeID] = " & utlData.DbStringFK(strT1163CodeID), "")
	
	End Function

	Public Shared Function DeleteByT1163CodeID(strT1163CodeID As String) As Integer
	
		Return DeleteWhere("[T1163CodeID] = " & utlData.DbStringFK(strT1163CodeID))
	
	End Function

    ''' <summary>
    ''' Builds the range by appending five digits to the category as text. Category 3 gives
    ''' AccountNumber &gt;= 300000 AND &lt;= 399999, and category 12 gives 1200000 to 1299999.
    ''' </summary>
    Public Shared Function GetActiveListByCategory(inCategory As Integer) As List(Of clsGXAccounts)
        Dim strWhere As String

        strWhere = "AccountNumber >= " & inCategory.ToString & "00000 AND "
        strWhere += "AccountNumber <= " & inCategory.ToString & "99999"
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListByRange(intMinAccountNumber As Integer, intMaxAccountNumber As Integer) As List(Of clsGXAccounts)
        Dim strWhere As String

        strWhere = "AccountNumber >= " & intMinAccountNumber.ToString & " AND "
        strWhere += "AccountNumber <= " & intMaxAccountNumber.ToString
        Return GetActiveList(strWhere)
    End Function

    ''' <summary>
    ''' Adds the exclusion clause only when ExcludeAccountsSql returns text, so an empty list gives
    ''' the plain range. lstExcludeIDs must not be Nothing, because its Count is read.
    ''' </summary>
    Public Shared Function GetActiveListByRangeExcludeAccountNumberList(intMinAccountNumber As Integer, _
                                                                        intMaxAccountNumber As Integer, _
                                                                        lstExcludeIDs As List(Of String)) As List(Of clsGXAccounts)
        Dim strWhere As String
        Dim strExclude As String

        strWhere = "AccountNumber >= " & intMinAccountNumber.ToString & " AND "
        strWhere += "AccountNumber <= " & intMaxAccountNumber.ToString
        strExclude = ExcludeAccountsSql(lstExcludeIDs)
        If strExclude <> String.Empty Then
            strWhere += " AND "
            strWhere += strExclude
        End If

        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListByEnterpriseSplits() As List(Of clsGXAccounts)
        Dim strWhere As String

        strWhere = "(TypeCode = " & utlData.DbString("J") & " OR "
        strWhere += "TypeCode = " & utlData.DbString("I") & " OR "
        strWhere += "TypeCode = " & utlData.DbString("E") & ")"
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListByTypeCode(strTypeCode As String) As List(Of clsGXAccounts)
        Dim strWhere As String

        strWhere = "TypeCode = " & utlData.DbString(strTypeCode)
        Return GetActiveList(strWhere)
    End Function

    ''' <summary>
    ''' Combines the type filter with the ClassCode test from GetPostableSql.
    ''' </summary>
    Public Shared Function GetActiveListPostableByTypeCode(strTypeCode As String) As List(Of clsGXAccounts)
        Dim strWhere As String = ""

        strWhere = strWhere & "TypeCode = " & utlData.DbString(strTypeCode) & " AND " & GetPostableSql()
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListByTypeCodeExcludeAccountNumberList(strTypeCode As String, _
                                                                           lstExcludeIDs As List(Of String)) As List(Of clsGXAccounts)
        Dim strWhere As String
        Dim strExclude As String

        strWhere = "TypeCode = " & utlData.DbString(strTypeCode)
        strExclude = ExcludeAccountsSql(lstExcludeIDs)
        If strExclude <> String.Empty Then
            strWhere += " AND "
            strWhere += strExclude
        End If

        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListByCategoryExcludeAccountNumberList(intCategory As Integer, _
                                                                           lstExcludeIDs As List(Of String)) As List(Of clsGXAccounts)
        Dim strWhere As String
        Dim strExclude As String

        strWhere = "AccountNumber >= " & intCategory.ToString & "00000 AND "
        strWhere += "AccountNumber <= " & intCategory.ToString & "99999"
        strExclude = ExcludeAccountsSql(lstExcludeIDs)
        If strExclude <> String.Empty Then
            strWhere += " AND "
            strWhere += strExclude
        End If

        Return GetActiveList(strWhere)
    End Function

    ''' <summary>
    ''' With an empty exclusion list strWhere is empty, and GetActiveList returns every active
    ''' account.
    ''' </summary>
    Public Shared Function GetActiveListExcludeAccountNumberList(lstExcludeIDs As List(Of String)) As List(Of clsGXAccounts)
        Dim strWhere As String

        strWhere = ExcludeAccountsSql(lstExcludeIDs)
        Return GetActiveList(strWhere)
    End Function

    Public Shared Function GetActiveListInventoryDetail() As List(Of clsGXAccounts)
        Dim strWhere As String

        strWhere = "AgriStabilityCommodityType Is Not Null"
        Return GetActiveList(strWhere)
    End Function

	''' <summary>
	''' Returns active accounts that any row of [CCASchedule] references as [BookValueAccountID].
	''' </summary>
	Public Shared Function GetActiveListBookValue() As List(Of clsGXAccounts)
		Return GetActiveList("[AccountID] IN (SELECT [BookValueAccountID] FROM [CCASchedule])")
	End Function


	''' <summary>
	''' Finds accounts sharing the same hundred block, excluding the number itself. For 310250,
	''' integer division gives 3102, so the filter matches 310200 to 310299 except 310250. VB's \
	''' and SQL FLOOR agree for positive numbers.
	''' </summary>
	Public Shared Function GetActiveListSubAccounts(intAccountNumber As Integer) As List(Of clsGXAccounts)
		Dim strWhere As String

		strWhere = "FLOOR(AccountNumber / 100) = " & utlData.DbString(intAccountNumber \ 100)
		strWhere += " AND AccountNumber <> " & utlData.DbString(intAccountNumber)
		Return GetActiveList(strWhere)
	End Function

	''' <summary>
	''' This is a prefix match, because the % is appended to strDescription before quoting. "Fuel"
	''' matches any description that starts with Fuel.
	''' </summary>
	Public Shared Function GetActiveListPostableByDescription(strDescription As String) As List(Of clsGXAccounts)
		Return GetActiveList(GetPostableSql() & " AND Description LIKE " & utlData.DbString(strDescription & "%"))
	End Function

	Public Shared Function GetActiveListPostableByDescriptionTypeCode(strDescription As String, strTypeCode As String) As List(Of clsGXAccounts)
		Dim strWhere As String

		strWhere = String.Empty
		strWhere = GetPostableSql() & " AND Description LIKE " & utlData.DbString(strDescription & "%")
		strWhere += " AND TypeCode = " & utlData.DbString(strTypeCode)
		Return GetActiveList(strWhere)
	End Function

	''' <summary>
	''' Wraps the caller's condition in parentheses so its ORs cannot bind to the added AND terms,
	''' then requires IsActive. A ClassCode P account is kept only when some active account names it
	''' as ParentAccountID, while accounts with any other ClassCode pass that test. Results are
	''' ordered by AccountNumber.
	''' </summary>
	Private Shared Function GetActiveList(strWhere As String) As List(Of clsGXAccounts)
		' An empty condition would otherwise produce "() AND ...", so the IsActive test stands
		' alone.
		If strWhere = String.Empty Then
			strWhere = "IsActive = " & utlData.DbString(True)
		Else
			strWhere = "(" & strWhere & ") AND IsActive = " & utlData.DbString(True)
		End If

		strWhere += " AND ("
		strWhere = strWhere & "([ClassCode] <> " & utlData.DbString("P") & ")"
		strWhere += " OR "
		strWhere = strWhere & "([ClassCode] = " & utlData.DbString("P") & " AND "
		' The subquery collects the ParentAccountID of every active account. A P account with no
		' active child is therefore dropped from every active list.
		strWhere = strWhere & "[AccountID] IN (SELECT [ParentAccountID] FROM [Accounts] WHERE [IsActive] = " & utlData.DbString(True) & "))"
		strWhere += ")"

		Return GetList(strWhere, "AccountNumber")
	End Function

	''' <summary>
	''' Returns accounts that have a commodity type and appear in at least one [TransactionDetails]
	''' row. Passing Nothing for blnActive returns both active and inactive accounts.
	''' </summary>
	Public Shared Function GetListWithCommodities(blnActive As Nullable(Of Boolean)) As List(Of clsGXAccounts)

		Dim strWhere As String = " [AgristabilityCommodityType] IS NOT NULL "
		strWhere += " AND [AccountID] IN (SELECT [AccountID] FROM [TransactionDetails]) "
		If blnActive.HasValue Then
			strWhere &= " AND [IsActive] = " & utlData.DbString(blnActive.Value)
		End If

		Return GetList(strWhere, "AccountNumber")

	End Function


    ''' <summary>
    ''' Returns one parenthesized AND chain of AccountID inequalities, or an empty string for an
    ''' empty list. The values are compared against the AccountID column, whatever the callers'
    ''' names say.
    ''' </summary>
    Private Shared Function ExcludeAccountsSql(lstExcludeIDs As List(Of String)) As String

        Dim strBuilder As String
        Dim strAccountID As String
        ' Without this guard the loop would not run, and a lone "(" would be returned.
        If lstExcludeIDs.Count = 0 Then Return String.Empty
        strBuilder = "("
        For intIndex As Integer = 0 To lstExcludeIDs.Count - 1
            strAccountID = lstExcludeIDs(intIndex)
            strBuilder = strBuilder & "AccountID <> " & utlData.DbString(strAccountID)
            ' The closing parenthesis is added after the item at the last index.
            ' Two IDs a and b give "(AccountID <> a AND AccountID <> b ) ".
            If intIndex = lstExcludeIDs.Count - 1 Then
                strBuilder += " ) "
            Else
                strBuilder += " AND "
            End If
        Next
        Return strBuilder

    End Function

	''' <summary>
	''' Uses the same five-digit range rule as GetActiveListByCategory but includes inactive
	''' accounts.
	''' </summary>
	Public Shared Function GetListByCategory(iCategory As Integer) As List(Of clsGXAccounts)

		Dim strWhere As String
		strWhere = "AccountNumber >= " & iCategory.ToString & "00000 AND "
		strWhere += "AccountNumber <= " & iCategory.ToString & "99999"
		Return GetList(strWhere, "AccountNumber")

	End Function

	''' <summary>
	''' Filters on type and, when blnPostable is set, narrows to the GetPostableSql class codes.
	''' Unlike the GetActiveList variants, it includes inactive accounts.
	''' </summary>
	Public Shared Function GetListByType(strTypecode As String, Optional blnPostable As Boolean = False) As List(Of clsGXAccounts)

		Dim strWhere As String
		strWhere = "[TypeCode] = " & utlData.DbString(strTypecode)

		If blnPostable Then
			strWhere += " AND " & GetPostableSql()
		End If

		Return GetList(strWhere, "[AccountNumber]")
	End Function

    ''' <summary>
    ''' Finds the accounts under a base number. Base 3102 gives BETWEEN 310200 AND 310299, which is
    ''' inclusive at both ends, minus 310200 itself.
    ''' </summary>
    Public Shared Function GetListByAccountNumberBase(intAccountNumberBase As Integer) As List(Of clsGXAccounts)

        Dim strWhere As String
        strWhere = "(AccountNumber Between " & (intAccountNumberBase * 100).ToString & " AND "
        strWhere += (((intAccountNumberBase + 1) * 100) - 1).ToString & ") AND "
		strWhere += "AccountNumber <> " & (intAccountNumberBase * 100).ToString
        Return GetList(strWhere, "[AccountNumber]")

    End Function

	Public Shared Function GetListPostableByTypeCode(strTypeCode As String) As List(Of clsGXAccounts)

		Dim strWhere As String = String.Empty
		strWhere = GetPostableSql() & " AND TypeCode = " & utlData.DbString(strTypeCode)
		Return GetList(strWhere, "AccountNumber")

	End Function

	''' <summary>
	''' Returns only the distinct descriptions, sorted, straight from Connection.GetStringList
	''' without building account objects.
	''' </summary>
	Public Shared Function GetDescriptionListPostableByTypeCode(strTypeCode As String) As List(Of String)

		Dim strSql As String = String.Empty

		strSql = "SELECT DISTINCT [Description] FROM [Accounts] "
		strSql += "WHERE "
		strSql = strSql & GetPostableSql() & " AND TypeCode = " & utlData.DbString(strTypeCode) & " "
		strSql += "ORDER BY [Description]"

		Return glbConnections.Connection.GetStringList(strSql)
		
	End Function

    ''' <summary>
    ''' Tests for ClassCode D or S. The result carries surrounding spaces and parentheses so it can
    ''' be joined with AND on either side.
    ''' </summary>
    Private Shared Function GetPostableSql() As String
        Return " ([ClassCode] = " & utlData.DbString("D") & _
            " OR [ClassCode] = " & utlData.DbString("S") & ") "
    End Function

	Public Shared Function CountByT1163CodeIDTypeCode(strT1163CodeID As String, strTypeCode As String) As Integer

		Return Count("[T1163CodeID] = " & utlData.DbStringFK(strT1163CodeID) & _
					 " AND [TypeCode] = " & utlData.DbString(strTypeCode))

	End Function

	''' <summary>
	''' Returns the distinct, non-null IDs that any account uses as its
	''' InventoryAdjustmentAccountID.
	''' </summary>
	Public Shared Function GetAccountIDsUsedAsInventoryAdjustmentAccounts() As List(Of String)

		Dim strSql As String
		strSql = "SELECT DISTINCT [InventoryAdjustmentAccountID] "
		strSql += "FROM [Accounts] "
		strSql += "WHERE [InventoryAdjustmentAccountID] IS NOT NULL"
		Return glbConnections.Connection.GetStringList(strSql)

	End Function

	Public Shared Function GetAccountIDsUsedAsCashOnHand() As List(Of String)

		'Get list of accounts where [B] is used as the flag for cash flow sections
		Dim strSql As String
		strSql = "SELECT DISTINCT [AccountId] FROM [ACCOUNTS] "
		' LIKE '%B%' matches a B anywhere in the CashFlowSections text, not only an exact value.
		strSql += "WHERE [CashFlowSections] like '%B%'"
		Return glbConnections.Connection.GetStringList(strSql)

	End Function

	''' <summary>
	''' Uses a fixed inclusive range from 300000 to 599999, ordered by AccountNumber, with no active
	''' filter.
	''' </summary>
	Public Shared Function GetIncomeExpenseBudgetAccounts() As List(Of clsGXAccounts)

		Return GetList("[AccountNumber] >= 300000 and [AccountNumber] <= 599999", "[AccountNumber]")

	End Function

    ''' <summary>
    ''' Wraps each distinct postable description as a list item whose value and display text are
    ''' both the description.
    ''' </summary>
    Public Shared Function GetUniqueAccountDescriptionsAsListItemsByType(strTypeCode As String) As List(Of agxListItemString)
        Dim strDescription As String
        Dim lst As List(Of agxListItemString)

        lst = New List(Of agxListItemString)
        For Each strDescription In GetDescriptionListPostableByTypeCode(strTypeCode)
            lst.Add(New agxListItemString(strDescription, strDescription))
        Next
        Return lst
    End Function

	''' <summary>
	''' Returns accounts below 400000, leaving out the account set as CurrentEarningsAccountID and
	''' those with TypeCode P or D. The setting is read each time this runs.
	''' </summary>
	Public Shared Function GetListOpeningBalances() As List(Of clsGXAccounts)

		Dim strWhere As String
		strWhere = "[AccountNumber] < " & utlData.DbString(400000) & " AND "
		strWhere += "[AccountID] <> " & utlData.DbString(mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID) & " AND "
		strWhere += "[TypeCode] <> " & utlData.DbString("P") & " AND "
		strWhere += "[TypeCode] <> " & utlData.DbString("D")

		Return GetList(strWhere, "[AccountNumber]")

	End Function

	''' <summary>
	''' Runs the same query as GetUniqueQuantityLabelsAsListItems but passes the table and column
	''' names without brackets.
	''' </summary>
	Public Shared Function GetQuantityLabelsList() As List(Of agxListItemString)
        Return glbConnections.Connection.GetUniqueAsListItems("Accounts", "QuantityLabel")
	End Function

	''' <summary>
	''' Returns the distinct AccountIDs that have at least one TransactionDetails row of type O,
	''' read from column 0 of the result.
	''' </summary>
	Public Shared Function GetAccountIDsWithOpeningBalanceList() As List(Of String)
		Dim strSql As String
		strSql = "SELECT DISTINCT [AccountID] "
		strSql += "FROM [TransactionDetails] WHERE [TransactionDetailType] = " & utlData.DbString("O")

		Return glbConnections.Connection.GetList(Of String)(strSql, 0)
	End Function

End Class
	
End Namespace
