' Reads and writes rows of the [Transactions] table for clsGXTransactions objects by building SQL
' text from object fields with utlData helpers and running it through the shared
' glbConnections.Connection. Every read path goes through GetSelectString and then MapToObject,
' which reads columns by position, so the select column order and the MapValue indexes must stay
' in step. Insert fills missing keys, creation time and audit number on the object before writing,
' while every delete path goes through DeleteByKey one TransactionID at a time. Many list queries
' also drop rows whose TransactionIDBeingReversed is set, either always or when the ShowReversed
' preference is off.
#Region " Imports "

Imports Microsoft.VisualBasic.Strings

#End Region

#Region " prvGXTransactions "

Namespace AEDB
Friend Class prvGXTransactions

#Region " Private consts "

	''' <summary>
	''' Filter that keeps only rows with no TransactionIDBeingReversed value. Only GetListRecent
	''' uses this constant; the other methods repeat the same literal inline, so changing it here
	''' does not change them.
	''' </summary>
	Private Const mcstrExcludeReversals As String = "[TransactionIDBeingReversed] IS NULL"

#End Region

#Region " Public methods "

	''' <summary>
	''' Fills any missing key, creation date and audit number on the caller's object before building
	''' the INSERT, so the caller sees the generated values afterwards. The column list and the
	''' value list must stay in the same order. Returns the affected row count from Execute.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXTransactions) As Integer

		Dim intRowCount As Integer
		Dim strSql As String

		' Fill primary key and timestamp and audit number if necessary.
		If (obj.RowID = String.Empty) Then
			' RowID and TransactionID each get their own GetGuid call, so on a new row the two
			' keys differ, and TransactionID is the one used by Update, Delete and GetByKey.
			obj.RowID = glbConnections.Connection.GetGuid
		End If
		If (obj.TransactionID = String.Empty) Then
			obj.TransactionID = glbConnections.Connection.GetGuid
		End If
		If (obj.DateCreated = glbConstants.cndtEmptyDate) Then
			' Uses the server clock rather than the local one, so creation times from different
			' machines share one time source.
			obj.DateCreated = glbConnections.Connection.GetServerDateTime
		End If
		If obj.AuditNumber = 0 Then
			' An audit number of 0 counts as unassigned. This uses the raw GetSequence value,
			' without the Math.Max clamp that GetNextAuditNumber applies.
			obj.AuditNumber = glbConnections.Connection.GetSequence("[Transactions]", "[AuditNumber]")
		End If

		strSql = "INSERT INTO [Transactions] ("
		strSql &= "[RowID],"
		strSql &= "[TransactionID],"
		strSql &= "[DateCreated],"
		strSql &= "[AuditNumber],"
		strSql &= "[TransactionDate],"
		strSql &= "[TransactionType],"
		strSql &= "[IsOpeningBalance],"
		strSql &= "[IsFullyEditable],"
		strSql &= "[WasAddedByAccountant],"
		strSql &= "[Reference],"
		strSql &= "[Description],"
		strSql &= "[Amount],"
		strSql &= "[TransactionIDBeingReversed],"
		strSql &= "[IsCash],"
		strSql &= "[IsCheque],"
		strSql &= "[IsCreditCard],"
		strSql &= "[IsCharge],"
		strSql &= "[NameAndAddress],"
		strSql &= "[PSAContactID],"
		strSql &= "[GSTRate],"
		strSql &= "[PSTRate],"
		strSql &= "[PSTBasis],"
		strSql &= "[PSTDetail],"
		strSql &= "[SoftwareVersionEnteredWith],"
		strSql &= "[InternalNotes],"
		strSql &= "[ExternalNotes],"
		strSql &= "[ScreenEnteredWith],"
		strSql &= "[RemittanceType],"
		strSql &= "[PrintChecked],"
		strSql &= "[HasBeenPrinted]) VALUES ("
		strSql &= utlData.DbString(obj.RowID) & ","
		strSql &= utlData.DbString(obj.TransactionID) & ","
		strSql &= utlData.DbStringDateTime(obj.DateCreated) & ","
		strSql &= utlData.DbString(obj.AuditNumber) & ","
		strSql &= utlData.DbString(obj.TransactionDate) & ","
		strSql &= utlData.DbString(obj.TransactionType) & ","
		strSql &= utlData.DbString(obj.IsOpeningBalance) & ","
		strSql &= utlData.DbString(obj.IsFullyEditable) & ","
		strSql &= utlData.DbString(obj.WasAddedByAccountant) & ","
		strSql &= utlData.DbString(obj.Reference) & ","
		strSql &= utlData.DbString(obj.Description) & ","
		strSql &= utlData.DbString(obj.Amount) & ","
		' The two key-reference columns go through DbStringFK rather than DbString, the same
		' encoding the ByTransactionIDBeingReversed and ByPSAContactID filters use, so stored
		' values and lookups are encoded the same way.
		strSql &= utlData.DbStringFK(obj.TransactionIDBeingReversed) & ","
		strSql &= utlData.DbString(obj.IsCash) & ","
		strSql &= utlData.DbString(obj.IsCheque) & ","
		strSql &= utlData.DbString(obj.IsCreditCard) & ","
		strSql &= utlData.DbString(obj.IsCharge) & ","
		strSql &= utlData.DbString(obj.NameAndAddress) & ","
		strSql &= utlData.DbStringFK(obj.PSAContactID) & ","
		strSql &= utlData.DbString(obj.GSTRate) & ","
		strSql &= utlData.DbString(obj.PSTRate) & ","
		strSql &= utlData.DbString(obj.PSTBasis) & ","
		strSql &= utlData.DbString(obj.PSTDetail) & ","
		strSql &= utlData.DbString(obj.SoftwareVersionEnteredWith) & ","
		strSql &= utlData.DbString(obj.InternalNotes) & ","
		strSql &= utlData.DbString(obj.ExternalNotes) & ","
		strSql &= utlData.DbString(obj.ScreenEnteredWith) & ","
		strSql &= utlData.DbString(obj.RemittanceType) & ","
		strSql &= utlData.DbString(obj.PrintChecked) & ","
		strSql &= utlData.DbString(obj.HasBeenPrinted) & ");"

		intRowCount = glbConnections.Connection.Execute(strSql)

		Return intRowCount

	End Function

	''' <summary>
	''' Overwrites every non-key column of the row whose TransactionID matches the object. RowID and
	''' TransactionID themselves are never changed. When no row matches, the row count is 0 and
	''' nothing is inserted.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXTransactions) As Integer

		Dim intRowCount As Integer
		Dim strSql As String

		strSql = "UPDATE [Transactions] SET "
		strSql &= "[DateCreated] = " & utlData.DbStringDateTime(obj.DateCreated) & ","
		strSql &= "[AuditNumber] = " & utlData.DbString(obj.AuditNumber) & ","
		strSql &= "[TransactionDate] = " & utlData.DbString(obj.TransactionDate) & ","
		strSql &= "[TransactionType] = " & utlData.DbString(obj.TransactionType) & ","
		strSql &= "[IsOpeningBalance] = " & utlData.DbString(obj.IsOpeningBalance) & ","
		strSql &= "[IsFullyEditable] = " & utlData.DbString(obj.IsFullyEditable) & ","
		strSql &= "[WasAddedByAccountant] = " & utlData.DbString(obj.WasAddedByAccountant) & ","
		strSql &= "[Reference] = " & utlData.DbString(obj.Reference) & ","
		strSql &= "[Description] = " & utlData.DbString(obj.Description) & ","
		strSql &= "[Amount] = " & utlData.DbString(obj.Amount) & ","
		strSql &= "[TransactionIDBeingReversed] = " & utlData.DbStringFK(obj.TransactionIDBeingReversed) & ","
		strSql &= "[IsCash] = " & utlData.DbString(obj.IsCash) & ","
		strSql &= "[IsCheque] = " & utlData.DbString(obj.IsCheque) & ","
		strSql &= "[IsCreditCard] = " & utlData.DbString(obj.IsCreditCard) & ","
		strSql &= "[IsCharge] = " & utlData.DbString(obj.IsCharge) & ","
		strSql &= "[NameAndAddress] = " & utlData.DbString(obj.NameAndAddress) & ","
		strSql &= "[PSAContactID] = " & utlData.DbStringFK(obj.PSAContactID) & ","
		strSql &= "[GSTRate] = " & utlData.DbString(obj.GSTRate) & ","
		strSql &= "[PSTRate] = " & utlData.DbString(obj.PSTRate) & ","
		strSql &= "[PSTBasis] = " & utlData.DbString(obj.PSTBasis) & ","
		strSql &= "[PSTDetail] = " & utlData.DbString(obj.PSTDetail) & ","
		strSql &= "[SoftwareVersionEnteredWith] = " & utlData.DbString(obj.SoftwareVersionEnteredWith) & ","
		strSql &= "[InternalNotes] = " & utlData.DbString(obj.InternalNotes) & ","
		strSql &= "[ExternalNotes] = " & utlData.DbString(obj.ExternalNotes) & ","
		strSql &= "[ScreenEnteredWith] = " & utlData.DbString(obj.ScreenEnteredWith) & ","
		strSql &= "[RemittanceType] = " & utlData.DbString(obj.RemittanceType) & ","
		strSql &= "[PrintChecked] = " & utlData.DbString(obj.PrintChecked) & ","
		' No trailing comma here, because GetPkWhereClause supplies the text that follows,
		' starting with " WHERE ".
		strSql &= "[HasBeenPrinted] = " & utlData.DbString(obj.HasBeenPrinted)
		' The leading space in GetPkWhereClause's result keeps WHERE apart from the last value.
		strSql &= GetPkWhereClause(obj)

		intRowCount = glbConnections.Connection.Execute(strSql)

		Return intRowCount

	End Function


	''' <summary>
	''' Builds the normal select and then swaps its first 7 characters, "SELECT ", for a TOP prefix.
	''' For example, intRows = 5 yields "SELECT TOP(5) [RowID], ...". This depends on the other
	''' overload always starting with exactly "SELECT ".
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
		Dim strSql = GetSelectString(strWhere, strOrderBy)
		strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)
		Return strSql
	End Function

	''' <summary>
	''' The column order here is the ordinal order MapToObject reads (RowID = 0 through
	''' HasBeenPrinted = 29). An empty filter or sort leaves that clause out, and Len also gives 0
	''' for Nothing.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

		Dim strSql As String = "SELECT "
		strSql &= "[RowID], [TransactionID], [DateCreated], [AuditNumber], [TransactionDate], [TransactionType], [IsOpeningBalance], [IsFullyEditable], [WasAddedByAccountant], [Reference], [Description], [Amount], [TransactionIDBeingReversed], [IsCash], [IsCheque], [IsCreditCard], [IsCharge], [NameAndAddress], [PSAContactID], [GSTRate], [PSTRate], [PSTBasis], [PSTDetail], [SoftwareVersionEnteredWith], [InternalNotes], [ExternalNotes], [ScreenEnteredWith], [RemittanceType], [PrintChecked], [HasBeenPrinted] "
		strSql &= "FROM [Transactions]"

		If Len(strWhere) > 0 Then
			strSql = strSql & " WHERE " & strWhere
		End If
		If Len(strOrderBy) > 0 Then
			strSql = strSql & " ORDER BY " & strOrderBy
		End If

		Return strSql

	End Function

	''' <summary>
	''' Existence is tested by counting rows with the given TransactionID, so duplicates still give
	''' True.
	''' </summary>
	Public Shared Function Exists(ByVal strTransactionID As String) As Boolean
		Dim strWhere As String = String.Empty

		strWhere = "[TransactionID] = " & utlData.DbString(strTransactionID)

		Return (Count(strWhere) > 0)

	End Function

	''' <summary>
	''' The filter is passed through as raw SQL. CountAll relies on an empty filter to count the
	''' whole table.
	''' </summary>
	Public Shared Function Count(ByVal strWhere As String) As Integer

		Return glbConnections.Connection.Count("[Transactions]", strWhere)

	End Function

	Private Shared Function GetPkWhereClause(ByRef obj As clsGXTransactions) As String

		Dim strWhere As String = " WHERE "

		strWhere = strWhere & "[TransactionID] = " & utlData.DbString(obj.TransactionID)

		Return strWhere
	End Function

	''' <summary>
	''' Returns an open reader over the select. The caller must Close it, as every list method here
	''' does.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

	End Function

	''' <summary>
	''' Same as the other overload, but limited to intRows rows through the TOP prefix.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function

	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

	End Function

	''' <summary>
	''' Reads the reader's current row, so the caller must already have called Read. Values are
	''' taken by ordinal position, so any column added to GetSelectString needs a MapValue here at
	''' the matching index.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXTransactions

		Dim obj As clsGXTransactions = New clsGXTransactions

		With rdr
			.MapValue(obj.RowID, 0)
			.MapValue(obj.TransactionID, 1)
			.MapValue(obj.DateCreated, 2)
			.MapValue(obj.AuditNumber, 3)
			.MapValue(obj.TransactionDate, 4)
			.MapValue(obj.TransactionType, 5)
			.MapValue(obj.IsOpeningBalance, 6)
			.MapValue(obj.IsFullyEditable, 7)
			.MapValue(obj.WasAddedByAccountant, 8)
			.MapValue(obj.Reference, 9)
			.MapValue(obj.Description, 10)
			.MapValue(obj.Amount, 11)
			.MapValue(obj.TransactionIDBeingReversed, 12)
			.MapValue(obj.IsCash, 13)
			.MapValue(obj.IsCheque, 14)
			.MapValue(obj.IsCreditCard, 15)
			.MapValue(obj.IsCharge, 16)
			.MapValue(obj.NameAndAddress, 17)
			.MapValue(obj.PSAContactID, 18)
			.MapValue(obj.GSTRate, 19)
			.MapValue(obj.PSTRate, 20)
			.MapValue(obj.PSTBasis, 21)
			.MapValue(obj.PSTDetail, 22)
			.MapValue(obj.SoftwareVersionEnteredWith, 23)
			.MapValue(obj.InternalNotes, 24)
			.MapValue(obj.ExternalNotes, 25)
			.MapValue(obj.ScreenEnteredWith, 26)
			.MapValue(obj.RemittanceType, 27)
			.MapValue(obj.PrintChecked, 28)
			.MapValue(obj.HasBeenPrinted, 29)

		End With

		Return obj

	End Function

	''' <summary>
	''' Returns Nothing when IsValidForInsertUpdateGen fails or when the insert affects no rows.
	''' Otherwise it returns the same object, now carrying the keys, date and audit number that
	''' Insert filled in.
	''' </summary>
	Public Shared Function QuickInsert(ByRef obj As clsGXTransactions) As clsGXTransactions

		If (Not obj.IsValidForInsertUpdateGen()) Then
			Return Nothing
		End If

		If (Insert(obj) > 0) Then
			Return obj
		Else
			Return Nothing
		End If

	End Function

	''' <summary>
	''' Keyed by GetListKey. Hashtable.Add throws if two rows give the same key, and the Finally
	''' still closes the reader in that case.
	''' </summary>
	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

		Dim htl As Hashtable = New Hashtable
		Dim obj As clsGXTransactions

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			While rdr.Read()
				obj = MapToObject(rdr)
				htl.Add(obj.GetListKey(), obj)
			End While
		Finally
			rdr.Close()
		End Try

		Return htl

	End Function

	''' <summary>
	''' Returns the rows in query order, and an empty list when none match.
	''' </summary>
	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

		Dim lst As ArrayList = New ArrayList
		Dim obj As clsGXTransactions

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		While rdr.Read()
			obj = MapToObject(rdr)
			lst.Add(obj)
		End While
		rdr.Close()

		Return lst

	End Function

	''' <summary>
	''' Typed counterpart of GetArrayList. An empty filter and sort return the whole table in
	''' database order, which is what GetListAll relies on.
	''' </summary>
	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXTransactions)

		Dim lst As List(Of clsGXTransactions) = New List(Of clsGXTransactions)

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		While rdr.Read()
			lst.Add(MapToObject(rdr))
		End While
		rdr.Close()

		Return lst

	End Function

	''' <summary>
	''' Like GetList, but capped at intRows rows. The order argument decides which rows make the
	''' cut.
	''' </summary>
	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXTransactions)

		Dim lst As New List(Of clsGXTransactions)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		While rdr.Read()
			lst.Add(MapToObject(rdr))
		End While
		rdr.Close()
		Return lst

	End Function

	Public Shared Function GetListAll() As List(Of clsGXTransactions)

		Return GetList("", "")

	End Function

	''' <summary>
	''' Dictionary.Add raises an exception on a duplicate GetListKey, and the Finally closes the
	''' reader whether or not that happens.
	''' </summary>
	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXTransactions)

		Dim dct As Dictionary(Of String, clsGXTransactions) = New Dictionary(Of String, clsGXTransactions)
		Dim obj As clsGXTransactions

		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			While rdr.Read()
				obj = MapToObject(rdr)
				dct.Add(obj.GetListKey(), obj)
			End While
		Finally
			rdr.Close()
		End Try

		Return dct

	End Function

	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXTransactions)

		Return GetDictionary("", "")

	End Function

	Public Shared Function CountAll() As Integer

		Return Count("")

	End Function

	''' <summary>
	''' An empty ID returns Nothing without querying. If several rows share the ID, the loop keeps
	''' the last one read. If none match, the result is Nothing.
	''' </summary>
	Public Shared Function GetByKey(ByVal strTransactionID As String) As clsGXTransactions

		Dim obj As clsGXTransactions = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		If strTransactionID = String.Empty Then
			Return Nothing
		End If
		strWhere = "[TransactionID] = " & utlData.DbString(strTransactionID)
		rdr = GetDataReader(strWhere, "")
		While (rdr.Read)
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj
	End Function


	''' <summary>
	''' Unlike GetByKey there is no empty guard, so 0 is queried like any other audit number. When
	''' several rows match, the last one read is returned.
	''' </summary>
	Public Shared Function GetByAuditNumber(ByVal intAuditNumber As Integer) As clsGXTransactions

		Dim obj As clsGXTransactions = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		strWhere = "[AuditNumber] = " & utlData.DbString(intAuditNumber)
		rdr = GetDataReader(strWhere, "")
		While (rdr.Read)
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj
	End Function

	''' <summary>
	''' Looks up by the RowID key rather than TransactionID. It has no empty-input guard, and when
	''' several rows match it keeps the last one read.
	''' </summary>
	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXTransactions

		Dim obj As clsGXTransactions = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		strWhere = "[RowID] = " & utlData.DbString(strRowID)
		rdr = GetDataReader(strWhere, "")
		While (rdr.Read)
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj
	End Function

	''' <summary>
	''' Deletes by TransactionID alone. It is private, so outside callers delete through Delete or
	''' DeleteWhere.
	''' </summary>
	Private Shared Function DeleteByKey(ByVal strTransactionID As String) As Integer

		Dim intRowCount As Integer
		Dim strSql As String

		strSql = "DELETE FROM [Transactions] WHERE "

		strSql &= "[TransactionID] = " & utlData.DbString(strTransactionID)

		intRowCount = glbConnections.Connection.Execute(strSql)

		Return intRowCount

	End Function

	Public Shared Function Delete(ByRef obj As clsGXTransactions) As Integer

		Dim intRowCount As Integer

		intRowCount = DeleteByKey(obj.TransactionID)

		Return intRowCount

	End Function


	''' <summary>
	''' Loads every matching row first, then issues one DELETE per row by TransactionID and sums the
	''' counts. For example, a filter matching 3 rows sends 3 statements and returns 3 if each
	''' removes one row. Rows are therefore removed one at a time rather than with a single filtered
	''' DELETE.
	''' </summary>
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

		Dim intRowCount As Integer
		Dim obj As clsGXTransactions

		For Each obj In GetList(strWhere, "")
			intRowCount = intRowCount + Delete(obj)
		Next obj

		Return intRowCount

	End Function

	''' <summary>
	''' An empty filter makes GetList return every row, so this deletes the whole table row by row.
	''' </summary>
	Public Shared Function DeleteAll() As Integer

		Return DeleteWhere("")

	End Function

	''' <summary>
	''' This and the three methods after it filter on the stored reversal key, encoded with
	''' DbStringFK as Insert and Update write it.
	''' </summary>
	Public Shared Function CountByTransactionIDBeingReversed(ByVal strTransactionIDBeingReversed As String) As Integer

		Return glbConnections.Connection.Count("[Transactions]", "[TransactionIDBeingReversed] = " & utlData.DbStringFK(strTransactionIDBeingReversed))

	End Function

	Public Shared Function GetListByTransactionIDBeingReversed(ByVal strTransactionIDBeingReversed As String) As List(Of clsGXTransactions)

		Return GetList("[TransactionIDBeingReversed] = " & utlData.DbStringFK(strTransactionIDBeingReversed), "")

	End Function

	Public Shared Function GetDictionaryByTransactionIDBeingReversed(ByVal strTransactionIDBeingReversed As String) As Dictionary(Of String, clsGXTransactions)

		Return GetDictionary("[TransactionIDBeingReversed] = " & utlData.DbStringFK(strTransactionIDBeingReversed), "")

	End Function

	Public Shared Function DeleteByTransactionIDBeingReversed(ByVal strTransactionIDBeingReversed As String) As Integer

		Return DeleteWhere("[TransactionIDBeingReversed] = " & utlData.DbStringFK(strTransactionIDBeingReversed))

	End Function

	''' <summary>
	''' This and the three methods after it filter on PSAContactID, encoded with DbStringFK like the
	''' stored value.
	''' </summary>
	Public Shared Function CountByPSAContactID(ByVal strPSAContactID As String) As Integer

		Return glbConnections.Connection.Count("[Transactions]", "[PSAContactID] = " & utlData.DbStringFK(strPSAContactID))

	End Function

	Public Shared Function GetListByPSAContactID(ByVal strPSAContactID As String) As List(Of clsGXTransactions)

		Return GetList("[PSAContactID] = " & utlData.DbStringFK(strPSAContactID), "")

	End Function

	Public Shared Function GetDictionaryByPSAContactID(ByVal strPSAContactID As String) As Dictionary(Of String, clsGXTransactions)

		Return GetDictionary("[PSAContactID] = " & utlData.DbStringFK(strPSAContactID), "")

	End Function

	Public Shared Function DeleteByPSAContactID(ByVal strPSAContactID As String) As Integer

		Return DeleteWhere("[PSAContactID] = " & utlData.DbStringFK(strPSAContactID))

	End Function

	''' <summary>
	''' Newest first by AuditNumber, capped at intRows. It takes its reversed-row setting from the
	''' argument, not from the ShowReversed preference. For example, (1, True) returns just the row
	''' with the highest audit number.
	''' </summary>
	Public Shared Function GetListRecent(ByVal intRows As Integer, ByVal blnShowReversed As Boolean) As List(Of clsGXTransactions)
		If Not blnShowReversed Then
			Return (GetTopList(mcstrExcludeReversals, "[AuditNumber] DESC", intRows))
		Else
			Return (GetTopList("", "[AuditNumber] DESC", intRows))
		End If
	End Function

	''' <summary>
	''' Both date bounds are inclusive. Reversal rows are hidden unless the global ShowReversed
	''' preference is on, and results are sorted by ascending AuditNumber, as in the four similar
	''' methods that follow.
	''' </summary>
	Public Shared Function GetByDate(ByVal dtmMinDate As Date, dtmMaxDate As Date) As List(Of clsGXTransactions)
		Dim strWhere As String = String.Empty
		strWhere = "[TransactionDate] >= " & DbString(dtmMinDate) & " AND [TransactionDate] <= " & DbString(dtmMaxDate)
		If Not mgrGXPreferences.Settings.ShowReversed Then
			strWhere = strWhere & " AND [TransactionIDBeingReversed] IS NULL"
		End If
		Return GetList(strWhere, "[AuditNumber]")
	End Function

	Public Shared Function GetByTransactionType(ByVal strTransactionType As String) As List(Of clsGXTransactions)
		Dim strWhere As String = String.Empty
		strWhere = "[TransactionType] = " & DbString(strTransactionType)
		If Not mgrGXPreferences.Settings.ShowReversed Then
			strWhere = strWhere & " AND [TransactionIDBeingReversed] IS NULL"
		End If
		Return GetList(strWhere, "[AuditNumber]")
	End Function

	''' <summary>
	''' Combines the inclusive date range with an exact type match, then applies the same
	''' ShowReversed rule.
	''' </summary>
	Public Shared Function GetByTransactionTypeAndDate(ByVal strTransactionType As String, ByVal dtmMinDate As Date, dtmMaxDate As Date) As List(Of clsGXTransactions)
		Dim strWhere As String = String.Empty
		strWhere = "[TransactionDate] >= " & DbString(dtmMinDate) & " AND [TransactionDate] <= " & DbString(dtmMaxDate)
		strWhere = strWhere & " AND [TransactionType] = " & DbString(strTransactionType)
		If Not mgrGXPreferences.Settings.ShowReversed Then
			strWhere = strWhere & " AND [TransactionIDBeingReversed] IS NULL"
		End If
		Return GetList(strWhere, "[AuditNumber]")
	End Function

	''' <summary>
	''' Filters on the ScreenEnteredWith value stored at insert time, within the inclusive date
	''' range.
	''' </summary>
	Public Shared Function GetByScreenAndDate(ByVal strScreen As String, ByVal dtmMinDate As Date, dtmMaxDate As Date) As List(Of clsGXTransactions)
		Dim strWhere As String = String.Empty
		strWhere = "[TransactionDate] >= " & DbString(dtmMinDate) & " AND [TransactionDate] <= " & DbString(dtmMaxDate)
		strWhere = strWhere & " AND [ScreenEnteredWith] = " & DbString(strScreen)
		If Not mgrGXPreferences.Settings.ShowReversed Then
			strWhere = strWhere & " AND [TransactionIDBeingReversed] IS NULL"
		End If
		Return GetList(strWhere, "[AuditNumber]")
	End Function

	Public Shared Function GetByScreen(ByVal strScreen As String) As List(Of clsGXTransactions)
		Dim strWhere As String = String.Empty
		strWhere = "[ScreenEnteredWith] = " & DbString(strScreen)
		If Not mgrGXPreferences.Settings.ShowReversed Then
			strWhere = strWhere & " AND [TransactionIDBeingReversed] IS NULL"
		End If
		Return GetList(strWhere, "[AuditNumber]")
	End Function

	''' <summary>
	''' Both audit-number bounds are inclusive, so (10, 12) covers 10, 11 and 12 when they exist.
	''' </summary>
	Public Shared Function GetByAuditNumberRange(ByVal intAuditNumberMin As Integer, intAuditNumberMax As Integer) As List(Of clsGXTransactions)
		Dim strWhere As String = String.Empty
		strWhere = "[AuditNumber] >= " & DbString(intAuditNumberMin) & " AND [AuditNumber] <= " & DbString(intAuditNumberMax)
		If Not mgrGXPreferences.Settings.ShowReversed Then
			strWhere = strWhere & " AND [TransactionIDBeingReversed] IS NULL"
		End If
		Return GetList(strWhere, "[AuditNumber]")
	End Function

	''' <summary>
	''' Asks the connection for the [Transactions].[AuditNumber] sequence value and never returns
	''' less than 1. For example, 0 becomes 1, while 42 stays 42.
	''' </summary>
	Public Shared Function GetNextAuditNumber() As Integer
		Dim intAudit As Integer

		intAudit = glbConnections.Connection.GetSequence("[Transactions]", "[AuditNumber]")
		Return Math.Max(intAudit, 1)
	End Function

	''' <summary>
	''' Takes the TransactionDate of the row with the highest audit number, counting reversal rows
	''' as well. This is the most recently entered row, not the latest TransactionDate. An empty
	''' table gives cndtEmptyDate.
	''' </summary>
	Public Shared Function GetLastEnteredDate() As Date
		Dim lstTransactions As List(Of clsGXTransactions)
		lstTransactions = GetListRecent(1, True)
		If lstTransactions.Count > 0 Then
			Return lstTransactions.Item(0).TransactionDate
		Else
			Return cndtEmptyDate
		End If
	End Function

	''' <summary>
	''' Always excludes rows with a reversal key, whatever the ShowReversed preference, and asks the
	''' connection for distinct Description values of that type.
	''' </summary>
	Public Shared Function GetUniqueDescriptionsAsListItems(ByVal strTransactionType As String) As ArrayList
		Dim strWhere As String = String.Empty
		strWhere = "[TransactionIDBeingReversed] IS NULL"
		strWhere = strWhere & " AND [TransactionType] = " & DbString(strTransactionType)
		Return glbConnections.Connection.GetUniqueAsListItems("[Transactions]", "[Description]", strWhere)
	End Function

	''' <summary>
	''' Joins TransactionDetails to itself. Charge rows belong to the given transaction and have one
	''' of the two listed detail types, and Payment rows point at that transaction through
	''' TransactionIDBeingPaidOff. Payment rows with a TransactionDetailIDBeingReversed value are
	''' ignored, so any other matching pair gives True.
	''' </summary>
	Public Shared Function HasPayments(strTransactionID As String) As Boolean
		' The deposit may have been paid.
		' See if it has payments against it.
		Dim strSQL As String = String.Empty

		strSQL = "SELECT Count(Charge.TransactionID) "
		strSQL = strSQL & "FROM TransactionDetails AS Payment  "
		strSQL = strSQL & "INNER JOIN TransactionDetails AS Charge "
		strSQL = strSQL & "ON Payment.TransactionIDBeingPaidOff = Charge.TransactionID  "
		strSQL = strSQL & "WHERE Charge.TransactionID = " & DbString(strTransactionID) & " AND "
		strSQL = strSQL & "Charge.TransactionDetailType IN (" & DbString("X") & "," & DbString("G") & ") AND "
		strSQL = strSQL & "Payment.TransactionDetailIDBeingReversed IS NULL"

		Return (glbConnections.Connection.GetItemInteger(strSQL) > 0)

	End Function


	''' <summary>
	''' Renames every transaction whose Description exactly equals strFrom. Each one is validated
	''' with an empty detail list before its Update. The method stops with False at the first
	''' failure, and earlier rows stay updated. When nothing matches it returns True, and Update's
	''' row counts are ignored.
	''' </summary>
	Public Shared Function UpdateDescriptions(strFrom As String, strTo As String) As Boolean
		' Match old name. There should be only one.
		For Each objTransaction As clsGXTransactions In GetArrayList("[Description] = " & DbString(strFrom), "")
			' Replace the original with the new one.
			objTransaction.Description = strTo
			If Not objTransaction.IsValidForUpdate(New List(Of clsGXTransactionDetails), True) Then
				Return False
			Else
				Update(objTransaction)
			End If
		Next objTransaction
		Return True
	End Function

	''' <summary>
	''' For example, if reference "100" is on T1 and T2, excluding T1 returns 1. An empty exclusion
	''' counts every row with that reference.
	''' </summary>
	Public Shared Function CountByReference(strReference As String, strTransactionIDToExclude As String) As Integer
		' Count how many times the reference occurs, ignoring the one in question.
		Dim strWhere As String

		strWhere = "[Reference] = " & DbString(strReference)
		' This will be blank when checking for a new Reference.
		If Not (strTransactionIDToExclude = String.Empty) Then
			strWhere = strWhere & " AND [TransactionID] <> " & DbString(strTransactionIDToExclude)
		End If

		Return Count(strWhere)
	End Function

	''' <summary>
	''' Within the inclusive date range, this keeps either rows of type W or B with PrintChecked
	''' set, or any row of type E. The outer parentheses keep that OR from escaping the date and
	''' later filters. Rows with a reversal key are always dropped, whatever the preference, and
	''' results are sorted by TransactionDate.
	''' </summary>
	Public Shared Function GetChequeTransactions(ByVal dtmMinDate As Date, dtmMaxDate As Date, blnShowPrinted As Boolean) As List(Of clsGXTransactions)
		Dim strWhere As String = String.Empty
		strWhere = "[TransactionDate] >= " & DbString(dtmMinDate) & " AND [TransactionDate] <= " & DbString(dtmMaxDate)
		strWhere = strWhere & " AND ( ( [PrintChecked] = 1 AND [TransactionType] IN (" & DbString("W") & "," & DbString("B") & ") )"
		strWhere = strWhere & " OR [TransactionType] = " & DbString("E") & " )"
		If Not blnShowPrinted Then
			' Only rows not yet marked printed are kept, using DbString's encoding of False.
			strWhere = strWhere & " AND [HasBeenPrinted] = " & DbString(False)
		End If
		' Don't include any reversed transactions.
		strWhere = strWhere & " AND [TransactionIDBeingReversed] IS NULL"

		Return GetList(strWhere, "[TransactionDate]")
	End Function

	''' <summary>
	''' Same structure as GetChequeTransactions, but selects only rows whose ScreenEnteredWith is
	''' "PS".
	''' </summary>
	Public Shared Function GetInvoiceTransactions(ByVal dtmMinDate As Date, dtmMaxDate As Date, blnShowPrinted As Boolean) As List(Of clsGXTransactions)
		Dim strWhere As String = String.Empty
		strWhere = "[TransactionDate] >= " & DbString(dtmMinDate) & " AND [TransactionDate] <= " & DbString(dtmMaxDate)
		strWhere = strWhere & " AND [ScreenEnteredWith] = " & DbString("PS")
		If Not blnShowPrinted Then
			strWhere = strWhere & " AND [HasBeenPrinted] = " & DbString(False)
		End If
		' Don't include any reversed transactions.
		strWhere = strWhere & " AND [TransactionIDBeingReversed] IS NULL"

		Return GetList(strWhere, "[TransactionDate]")
	End Function

	''' <summary>
	''' Type 'D' rows whose TransactionDate lies inclusively within the fiscal year's begin and end.
	''' There is no reversal filter and no ordering.
	''' </summary>
	Public Shared Function GetDeposits(ByVal objFiscalYear As clsGXFiscalYears) As List(Of clsGXTransactions)
		Dim strWhere As String = String.Empty

		strWhere = "TransactionType = 'D' "
		strWhere = strWhere & " And (TransactionDate >= " & utlData.DbString(objFiscalYear.FiscalYearBegin) & " And TransactionDate <= " & utlData.DbString(objFiscalYear.FiscalYearEnd) & " )"

		Return GetList(strWhere, "")

	End Function

	''' <summary>
	''' Returns the smallest audit number among transactions that own either the given detail or a
	''' detail whose TransactionDetailIDBeingReversed points at it. That is the lower audit number
	''' of the original and its reversal at detail level.
	''' </summary>
	Public Shared Function GetReversedOriginalAuditByDetailID(ByVal strTransactionDetailID As String) As Integer
		Dim strSQL As String

		strSQL = "SELECT Min(AuditNumber) "
		strSQL = strSQL & "FROM Transactions, TransactionDetails "
		strSQL = strSQL & "WHERE Transactions.TransactionID = TransactionDetails.TransactionID "
		strSQL = strSQL & "AND (TransactionDetails.TransactionDetailID = " & DbString(strTransactionDetailID) & " OR "
		strSQL = strSQL & "     TransactionDetails.TransactionDetailIDBeingReversed = " & DbString(strTransactionDetailID) & ") "

		Return glbConnections.Connection.GetItemInteger(strSQL)

	End Function

	''' <summary>
	''' Returns the smallest audit number among the given transaction and any transaction that
	''' reverses it. For example, if audit 10 is reversed by audit 15, passing the ID of 10 returns
	''' 10, while passing the ID of 15 returns 15 unless something reverses 15.
	''' </summary>
	Public Shared Function GetReversedOriginalAuditByTransactionID(ByVal strTransactionID As String) As Integer
		Dim strSQL As String

		strSQL = "SELECT Min(AuditNumber) "
		strSQL = strSQL & "FROM Transactions "
		strSQL = strSQL & "WHERE Transactions.TransactionID = " & DbString(strTransactionID) & " OR "
		strSQL = strSQL & "      Transactions.TransactionIDBeingReversed = " & DbString(strTransactionID)

		Return glbConnections.Connection.GetItemInteger(strSQL)

	End Function

	''' <summary>
	''' Groups rows by TransactionIDBeingReversed and takes the largest group count. COUNT of the
	''' column skips NULLs, so the unreversed group counts 0. Two rows both pointing at transaction
	''' A give a count of 2 and a result of False.
	''' </summary>
	Public Shared Function HealthCheckDoubleReversals() As Boolean
		' Look for duplicate reversals.
		' Every transaction should be reversed zero or one times.
		Dim strSql As String = String.Empty

		strSql = "SELECT MAX(d.dupcount) "
		strSql = strSql & "FROM "
		strSql = strSql & "    (SELECT DISTINCT COUNT([TransactionIDBeingReversed]) as dupcount "
		strSql = strSql & "     FROM [Transactions] "
		strSql = strSql & "     GROUP BY [TransactionIDBeingReversed]) AS d "

		' DISTINCT in the inner query does not change the maximum, so only the largest duplicate
		' count decides the result.
		Select Case glbConnections.Connection.GetItemInteger(strSql)
			Case Is >= 2
				Return False

			Case Else
				Return True

		End Select

	End Function

#End Region

End Class
End Namespace
#End Region
