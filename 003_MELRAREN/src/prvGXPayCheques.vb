' Maps clsGXPayCheques objects to and from rows of the PayCheques table by building SQL text and
' running it through the shared glbConnections.Connection. Insert and Update render each property
' into the statement with the utlData formatting helpers. Reads all go through GetSelectString,
' GetDataReader and MapToObject, which must agree on column order because MapToObject reads by
' position. The list, dictionary and single-row lookups each open a reader, map every row, then
' close it. Deletes are keyed by PayChequeID, and filtered deletes load the matching rows first
' and remove them one by one.
Option Strict On
Option Explicit On

Imports System.Data.SqlTypes
Imports System.Collections.Generic

Friend Class prvGXPayCheques

	''' <summary>
	''' Fills in RowID, PayChequeID and DateCreated before the SQL is built, so the generated values
	''' go into the statement and stay on the caller's object afterwards. Returns whatever
	''' Connection.Execute returns for the statement.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXPayCheques) As Integer

		'---- Default value for RowID will be automatically set if not present ----
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
		'Note: This code can replace the IF above if used in any triggers as well
		'        IF @RowID = '' or @RowID = '00000000-0000-0000-0000-000000000000'
		'            SET @RowID = newid()

		'---- Default value for PayChequeID will be automatically set if not present ----
		If obj.PayChequeID = String.Empty Then obj.PayChequeID = glbConnections.Connection.GetGuid()
		'Note: This code can replace the IF above if used in any triggers as well
		'        IF @PayChequeID = '' or @PayChequeID = '00000000-0000-0000-0000-000000000000'
		'            SET @PayChequeID = newid()

		'---- Default values for audit fields will be automatically set if not present ----
		If obj.DateCreated = glbConstants.cndtEmptyDate Then obj.DateCreated = glbConnections.Connection.GetServerDateTime()

		' The column list here and the value list below must keep the same order and count. A new
		' column must also be added to Update, GetSelectString and MapToObject.
		Dim strSQL As String = "INSERT INTO [PayCheques] ("

		strSQL &= "[RowID],"
		strSQL &= "[PayChequeID],"
		strSQL &= "[DateCreated],"
		strSQL &= "[PayPeriodEndDate],"
		strSQL &= "[ChequeDate],"
		strSQL &= "[ChequeType],"
		strSQL &= "[EmployeeID],"
		strSQL &= "[ChequeNumber],"
		strSQL &= "[NetAmount],"
		strSQL &= "[GrossAmount],"
		strSQL &= "[Posted],"
		strSQL &= "[TransactionID],"
		strSQL &= "[PayChequeIDBeingReversed],"
		strSQL &= "[WCBPayrollRemittanceID],"
		strSQL &= "[WCBTaxTable],"
		strSQL &= "[WCBEligibleWages],"
		strSQL &= "[WCBRate],"
		strSQL &= "[WCBAmount],"
		strSQL &= "[HSFRemitted],"
		strSQL &= "[HSFTaxTable],"
		strSQL &= "[HSFEligibleWages],"
		strSQL &= "[HSFRate],"
		strSQL &= "[HSFAmount],"
		strSQL &= "[Memo]) VALUES ("

		' Each value lines up by position with the column list above, so RowID is first and Memo
		' is last.
		strSQL &= utlData.DbString(obj.RowID) & ","
		strSQL &= utlData.DbString(obj.PayChequeID) & ","
		strSQL &= utlData.DbStringDateTime(obj.DateCreated) & ","
		strSQL &= utlData.DbString(obj.PayPeriodEndDate) & ","
		strSQL &= utlData.DbString(obj.ChequeDate) & ","
		strSQL &= utlData.DbString(obj.ChequeType) & ","
		' Foreign-key columns are rendered with DbStringFK and plain columns with DbString. Keep
		' that pairing when adding a column so Insert, Update and the ByXxx filters treat a key
		' the same way.
		strSQL &= utlData.DbStringFK(obj.EmployeeID) & ","
		strSQL &= utlData.DbString(obj.ChequeNumber) & ","
		strSQL &= utlData.DbString(obj.NetAmount) & ","
		strSQL &= utlData.DbString(obj.GrossAmount) & ","
		strSQL &= utlData.DbString(obj.Posted) & ","
		strSQL &= utlData.DbStringFK(obj.TransactionID) & ","
		strSQL &= utlData.DbStringFK(obj.PayChequeIDBeingReversed) & ","
		strSQL &= utlData.DbStringFK(obj.WCBPayrollRemittanceID) & ","
		strSQL &= utlData.DbString(obj.WCBTaxTable) & ","
		strSQL &= utlData.DbString(obj.WCBEligibleWages) & ","
		strSQL &= utlData.DbString(obj.WCBRate) & ","
		strSQL &= utlData.DbString(obj.WCBAmount) & ","
		strSQL &= utlData.DbString(obj.HSFRemitted) & ","
		strSQL &= utlData.DbString(obj.HSFTaxTable) & ","
		strSQL &= utlData.DbString(obj.HSFEligibleWages) & ","
		strSQL &= utlData.DbString(obj.HSFRate) & ","
		strSQL &= utlData.DbString(obj.HSFAmount) & ","
		strSQL &= utlData.DbString(obj.Memo) & ");"

		Return glbConnections.Connection.Execute(strSQL)

	End Function

	''' <summary>
	''' Rewrites every non-key column from obj, including DateCreated, so any property left unset on
	''' the object overwrites the stored value. DateCreated gets no default here, unlike Insert. The
	''' row is matched by PayChequeID alone, and RowID is never changed.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXPayCheques) As Integer

		Dim strSQL As String = "UPDATE [PayCheques] SET "

		'Do not update RowID and PayChequeID as they are the PK
		strSQL &= "[DateCreated] = " & utlData.DbStringDateTime(obj.DateCreated) & ","
		strSQL &= "[PayPeriodEndDate] = " & utlData.DbString(obj.PayPeriodEndDate) & ","
		strSQL &= "[ChequeDate] = " & utlData.DbString(obj.ChequeDate) & ","
		strSQL &= "[ChequeType] = " & utlData.DbString(obj.ChequeType) & ","
		strSQL &= "[EmployeeID] = " & utlData.DbStringFK(obj.EmployeeID) & ","
		strSQL &= "[ChequeNumber] = " & utlData.DbString(obj.ChequeNumber) & ","
		strSQL &= "[NetAmount] = " & utlData.DbString(obj.NetAmount) & ","
		strSQL &= "[GrossAmount] = " & utlData.DbString(obj.GrossAmount) & ","
		strSQL &= "[Posted] = " & utlData.DbString(obj.Posted) & ","
		strSQL &= "[TransactionID] = " & utlData.DbStringFK(obj.TransactionID) & ","
		strSQL &= "[PayChequeIDBeingReversed] = " & utlData.DbStringFK(obj.PayChequeIDBeingReversed) & ","
		strSQL &= "[WCBPayrollRemittanceID] = " & utlData.DbStringFK(obj.WCBPayrollRemittanceID) & ","
		strSQL &= "[WCBTaxTable] = " & utlData.DbString(obj.WCBTaxTable) & ","
		strSQL &= "[WCBEligibleWages] = " & utlData.DbString(obj.WCBEligibleWages) & ","
		strSQL &= "[WCBRate] = " & utlData.DbString(obj.WCBRate) & ","
		strSQL &= "[WCBAmount] = " & utlData.DbString(obj.WCBAmount) & ","
		strSQL &= "[HSFRemitted] = " & utlData.DbString(obj.HSFRemitted) & ","
		strSQL &= "[HSFTaxTable] = " & utlData.DbString(obj.HSFTaxTable) & ","
		strSQL &= "[HSFEligibleWages] = " & utlData.DbString(obj.HSFEligibleWages) & ","
		strSQL &= "[HSFRate] = " & utlData.DbString(obj.HSFRate) & ","
		strSQL &= "[HSFAmount] = " & utlData.DbString(obj.HSFAmount) & ","
		' Memo is the last assignment and has no trailing comma, because GetPkWhereClause appends
		' its WHERE clause directly after it.
		strSQL &= "[Memo] = " & utlData.DbString(obj.Memo)

		'Add WHERE clause to find the current record based on PK of table
		strSQL &= GetPkWhereClause(obj)

		Return glbConnections.Connection.Execute(strSQL)

	End Function

	''' <summary>
	''' Builds the unlimited query, then swaps its leading "SELECT " for "SELECT TOP(n) ". For
	''' intRows = 5 the result starts "SELECT TOP(5) [RowID], ...".
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

		Dim strSQL As String = GetSelectString(strWhere, strOrderBy)

		' Substring(7) drops exactly the seven characters of "SELECT ". This only works while the
		' other overload begins with that exact text.
		strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)

		Return strSQL

	End Function

	''' <summary>
	''' The column order here sets the ordinals MapToObject reads, from RowID at 0 to Memo at 23.
	''' strWhere and strOrderBy are added as raw SQL text after the keywords.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

		Dim strSQL As String = "SELECT "

		strSQL &= "[RowID], [PayChequeID], [DateCreated], [PayPeriodEndDate], [ChequeDate], [ChequeType], [EmployeeID], [ChequeNumber], [NetAmount], [GrossAmount], [Posted], [TransactionID], [PayChequeIDBeingReversed], [WCBPayrollRemittanceID], [WCBTaxTable], [WCBEligibleWages], [WCBRate], [WCBAmount], [HSFRemitted], [HSFTaxTable], [HSFEligibleWages], [HSFRate], [HSFAmount], [Memo] "
		strSQL &= "FROM [PayCheques]"

		' VB's Len returns 0 for both an empty string and Nothing, so either one leaves out the
		' WHERE or ORDER BY clause.
		If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
		If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy

		Return strSQL

	End Function

	''' <summary>
	''' Returns True for any count above zero. The TransactionID and RowID variants below need
	''' exactly one match, so two rows sharing a TransactionID make ExistsByTransactionID return
	''' False.
	''' </summary>
	Public Shared Function Exists(ByVal strPayChequeID As String) As Boolean

		Dim strWhere As String = String.Empty
		strWhere = "[PayChequeID] = " & utlData.DbString(strPayChequeID)

		Return (Count(strWhere) > 0)

	End Function

	Public Shared Function ExistsByTransactionID(ByVal strTransactionID As String) As Boolean

		Return (glbConnections.Connection.Count("[PayCheques]", "[TransactionID] = " & utlData.DbStringFK(strTransactionID)) = 1)

	End Function

	Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

		Return (glbConnections.Connection.Count("[PayCheques]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)

	End Function

	''' <summary>
	''' strWhere goes unchanged to Connection.Count. CountAll relies on this by passing an empty
	''' string.
	''' </summary>
	Public Shared Function Count(ByVal strWhere As String) As Integer

		Return glbConnections.Connection.Count("[PayCheques]", strWhere)

	End Function

	''' <summary>
	''' Starts with a space so it can be appended straight after the SET list. It uses the same
	''' single key, PayChequeID, as GetByKey and DeleteByKey.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXPayCheques) As String

		Return " WHERE " &
					"[PayChequeID] = " & utlData.DbString(obj.PayChequeID)

	End Function

	''' <summary>
	''' Returns an open reader. Every method in this class that calls it closes the reader after its
	''' loop, and other callers need to do the same.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

	End Function

	''' <summary>
	''' Same as the overload above, but limited to intRows rows through the TOP form of the select.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

	End Function

	''' <summary>
	''' Uses the same select text as the readers, so the DataSet columns follow the GetSelectString
	''' order.
	''' </summary>
	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

	End Function

	''' <summary>
	''' Reads the row the reader is currently on, so the caller must have called Read and got True.
	''' Each ordinal must match the position of that column in GetSelectString.
	''' </summary>
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPayCheques

		Dim obj As New clsGXPayCheques

		With obj
			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.PayChequeID, 1)
			rdr.MapValue(.DateCreated, 2)
			rdr.MapValue(.PayPeriodEndDate, 3)
			rdr.MapValue(.ChequeDate, 4)
			rdr.MapValue(.ChequeType, 5)
			rdr.MapValue(.EmployeeID, 6)
			rdr.MapValue(.ChequeNumber, 7)
			rdr.MapValue(.NetAmount, 8)
			rdr.MapValue(.GrossAmount, 9)
			rdr.MapValue(.Posted, 10)
			rdr.MapValue(.TransactionID, 11)
			rdr.MapValue(.PayChequeIDBeingReversed, 12)
			rdr.MapValue(.WCBPayrollRemittanceID, 13)
			rdr.MapValue(.WCBTaxTable, 14)
			rdr.MapValue(.WCBEligibleWages, 15)
			rdr.MapValue(.WCBRate, 16)
			rdr.MapValue(.WCBAmount, 17)
			rdr.MapValue(.HSFRemitted, 18)
			rdr.MapValue(.HSFTaxTable, 19)
			rdr.MapValue(.HSFEligibleWages, 20)
			rdr.MapValue(.HSFRate, 21)
			rdr.MapValue(.HSFAmount, 22)
			rdr.MapValue(.Memo, 23)
		End With

		Return obj

	End Function

	''' <summary>
	''' Keys each object by GetListKey. Hashtable.Add throws an ArgumentException if two rows
	''' produce the same key.
	''' </summary>
	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
		Dim ht As New Hashtable
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)

		While rdr.Read
			Dim obj As clsGXPayCheques = MapToObject(rdr)
			ht.Add(obj.GetListKey(), obj)
		End While
		rdr.Close()

		Return ht
	End Function

	''' <summary>
	''' Keeps the rows in the order the reader returns them, which is the strOrderBy order when one
	''' is given.
	''' </summary>
	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
		Dim al As New ArrayList
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)

		While rdr.Read
			Dim obj As clsGXPayCheques = MapToObject(rdr)
			al.Add(obj)
		End While

		rdr.Close()

		Return al
	End Function

	''' <summary>
	''' Returns an empty list when no rows match, never Nothing.
	''' </summary>
	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXPayCheques)
		Dim li As New List(Of clsGXPayCheques)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)

		While rdr.Read
			li.Add(MapToObject(rdr))
		End While

		rdr.Close()

		Return li
	End Function

	''' <summary>
	''' Same as GetList, but capped at intRows rows through GetSelectString's TOP overload.
	''' </summary>
	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXPayCheques)
		Dim li As New List(Of clsGXPayCheques)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy, intRows)

		While rdr.Read
			li.Add(MapToObject(rdr))
		End While

		rdr.Close()

		Return li
	End Function

	''' <summary>
	''' Passes empty filter and order, so GetSelectString adds no WHERE or ORDER BY and every row is
	''' loaded.
	''' </summary>
	Public Shared Function GetListAll() As List(Of clsGXPayCheques)
		Return GetList("", "")
	End Function

	''' <summary>
	''' Typed version of GetHashTable. Dictionary.Add also throws an ArgumentException on a
	''' duplicate GetListKey.
	''' </summary>
	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXPayCheques)
		Dim di As New Dictionary(Of String, clsGXPayCheques)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)

		While rdr.Read
			Dim obj As clsGXPayCheques = MapToObject(rdr)
			di.Add(obj.GetListKey(), obj)
		End While
		rdr.Close()

		Return di
	End Function

	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXPayCheques)
		Return GetDictionary("", "")
	End Function

	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function

	''' <summary>
	''' Returns Nothing for an empty ID without querying, and also when no row matches. If several
	''' rows matched, the loop would keep the last one mapped.
	''' </summary>
	Public Shared Function GetByKey(ByVal strPayChequeID As String) As clsGXPayCheques
		Dim obj As clsGXPayCheques = Nothing
		Dim strWhere As String = String.Empty
		Dim rdr As clsDbReader

		If strPayChequeID = String.Empty Then Return Nothing

		strWhere = "[PayChequeID] = " & utlData.DbString(strPayChequeID)

		rdr = GetDataReader(strWhere, "")

		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj
	End Function

	''' <summary>
	''' There is no empty-string check here, so an empty ID is still queried. As in GetByKey, the
	''' last row read wins and no match returns Nothing.
	''' </summary>
	Public Shared Function GetByTransactionID(ByVal strTransactionID As String) As clsGXPayCheques
		Dim obj As clsGXPayCheques = Nothing
		Dim strWhere As String = String.Empty
		Dim rdr As clsDbReader

		strWhere = "[TransactionID] = " & utlData.DbString(strTransactionID)

		rdr = GetDataReader(strWhere, "")

		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj
	End Function

	''' <summary>
	''' Looks up by RowID instead of the PayChequeID key and follows the same last-row-wins and
	''' Nothing-on-no-match rules.
	''' </summary>
	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXPayCheques
		Dim obj As clsGXPayCheques = Nothing
		Dim strWhere As String = String.Empty
		Dim rdr As clsDbReader

		strWhere = "[RowID] = " & utlData.DbString(strRowID)

		rdr = GetDataReader(strWhere, "")

		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj
	End Function

	''' <summary>
	''' Private, so outside code deletes through Delete or DeleteWhere. Both end up here keyed by
	''' PayChequeID.
	''' </summary>
	Private Shared Function DeleteByKey(ByVal strPayChequeID As String) As Integer

		Dim strSQL As String

		strSQL = "DELETE FROM [PayCheques] WHERE "
		strSQL &= "[PayChequeID] = " & utlData.DbString(strPayChequeID)

		DeleteByKey = glbConnections.Connection.Execute(strSQL)

	End Function

	Public Shared Function Delete(ByRef obj As clsGXPayCheques) As Integer

		Return DeleteByKey(obj.PayChequeID)

	End Function

	''' <summary>
	''' GetList reads all matching rows and closes its reader before the first delete runs. Each row
	''' is then deleted by PayChequeID and the Execute results are added up. If each delete returns
	''' 1, three matching rows give 3.
	''' </summary>
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

		Dim intResult As Integer
		Dim objToDelete As clsGXPayCheques

		For Each objToDelete In GetList(strWhere, "")
			intResult += Delete(objToDelete)
		Next

		Return intResult

	End Function

	''' <summary>
	''' The empty filter makes GetList load the whole table, and each row is then deleted one at a
	''' time rather than with a single statement.
	''' </summary>
	Public Shared Function DeleteAll() As Integer

		Return DeleteWhere("")

	End Function

	''' <summary>
	''' The Count, GetList, GetDictionary and Delete methods for EmployeeID, and the similar groups
	''' below, all build the same "[Column] = value" filter with DbStringFK. They differ only in
	''' which general method receives it.
	''' </summary>
	Public Shared Function CountByEmployeeID(ByVal strEmployeeID As String) As Integer

		Return glbConnections.Connection.Count("[PayCheques]", "[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))

	End Function

	Public Shared Function GetListByEmployeeID(ByVal strEmployeeID As String) As List(Of clsGXPayCheques)

		Return GetList("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")

	End Function

	Public Shared Function GetDictionaryByEmployeeID(ByVal strEmployeeID As String) As Dictionary(Of String, clsGXPayCheques)

		Return GetDictionary("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")

	End Function

	Public Shared Function DeleteByEmployeeID(ByVal strEmployeeID As String) As Integer

		Return DeleteWhere("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))

	End Function

	Public Shared Function CountByTransactionID(ByVal strTransactionID As String) As Integer

		Return glbConnections.Connection.Count("[PayCheques]", "[TransactionID] = " & utlData.DbStringFK(strTransactionID))

	End Function

	Public Shared Function GetListByTransactionID(ByVal strTransactionID As String) As List(Of clsGXPayCheques)

		Return GetList("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")

	End Function

	Public Shared Function GetDictionaryByTransactionID(ByVal strTransactionID As String) As Dictionary(Of String, clsGXPayCheques)

		Return GetDictionary("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")

	End Function

	Public Shared Function DeleteByTransactionID(ByVal strTransactionID As String) As Integer

		Return DeleteWhere("[TransactionID] = " & utlData.DbStringFK(strTransactionID))

	End Function

	''' <summary>
	''' These filter on PayChequeIDBeingReversed, so they find the reversing cheques that point at a
	''' given original cheque.
	''' </summary>
	Public Shared Function CountByPayChequeIDBeingReversed(ByVal strPayChequeIDBeingReversed As String) As Integer

		Return glbConnections.Connection.Count("[PayCheques]", "[PayChequeIDBeingReversed] = " & utlData.DbStringFK(strPayChequeIDBeingReversed))

	End Function

	Public Shared Function GetListByPayChequeIDBeingReversed(ByVal strPayChequeIDBeingReversed As String) As List(Of clsGXPayCheques)

		Return GetList("[PayChequeIDBeingReversed] = " & utlData.DbStringFK(strPayChequeIDBeingReversed), "")

	End Function

	Public Shared Function GetDictionaryByPayChequeIDBeingReversed(ByVal strPayChequeIDBeingReversed As String) As Dictionary(Of String, clsGXPayCheques)

		Return GetDictionary("[PayChequeIDBeingReversed] = " & utlData.DbStringFK(strPayChequeIDBeingReversed), "")

	End Function

	Public Shared Function DeleteByPayChequeIDBeingReversed(ByVal strPayChequeIDBeingReversed As String) As Integer

		Return DeleteWhere("[PayChequeIDBeingReversed] = " & utlData.DbStringFK(strPayChequeIDBeingReversed))

	End Function

	Public Shared Function CountByWCBPayrollRemittanceID(ByVal strWCBPayrollRemittanceID As String) As Integer

		Return glbConnections.Connection.Count("[PayCheques]", "[WCBPayrollRemittanceID] = " & utlData.DbStringFK(strWCBPayrollRemittanceID))

	End Function

	Public Shared Function GetListByWCBPayrollRemittanceID(ByVal strWCBPayrollRemittanceID As String) As List(Of clsGXPayCheques)

		Return GetList("[WCBPayrollRemittanceID] = " & utlData.DbStringFK(strWCBPayrollRemittanceID), "")

	End Function

	Public Shared Function GetDictionaryByWCBPayrollRemittanceID(ByVal strWCBPayrollRemittanceID As String) As Dictionary(Of String, clsGXPayCheques)

		Return GetDictionary("[WCBPayrollRemittanceID] = " & utlData.DbStringFK(strWCBPayrollRemittanceID), "")

	End Function

	Public Shared Function DeleteByWCBPayrollRemittanceID(ByVal strWCBPayrollRemittanceID As String) As Integer

		Return DeleteWhere("[WCBPayrollRemittanceID] = " & utlData.DbStringFK(strWCBPayrollRemittanceID))

	End Function

	''' <summary>
	''' Compares Posted with the DbString rendering of False, the same helper Insert and Update use
	''' to store Posted.
	''' </summary>
	Public Shared Function GetListNotPosted() As List(Of clsGXPayCheques)

		Return GetList("[Posted] = " & utlData.DbString(False), String.Empty)

	End Function

	''' <summary>
	''' Sums WCBEligibleWages per employee for rows that already have a WCBPayrollRemittanceID,
	''' whose WCBTaxTable equals strProvince, and whose ChequeDate falls from January 1 to December
	''' 31 of intYear. BETWEEN includes both ends. Column 0 becomes the dictionary key and column 1
	''' the value, so employees with no qualifying cheques are absent.
	''' </summary>
	Public Shared Function GetYTDWCBEligible(ByVal strProvince As String, ByVal intYear As Integer) As Dictionary(Of String, Decimal)

		Dim strSQL As String

		strSQL = "SELECT [EmployeeID], SUM([WCBEligibleWages])"
		strSQL &= " FROM [PayCheques] "
		strSQL &= " WHERE [WCBPayrollRemittanceID] IS NOT NULL"
		strSQL &= " AND [WCBTaxTable] = " & utlData.DbString(strProvince)
		strSQL &= " AND [ChequeDate] BETWEEN "
		' New Date throws an ArgumentOutOfRangeException when intYear is outside 1 to 9999.
		strSQL &= "        " & utlData.DbString(New Date(intYear, 1, 1))
		strSQL &= "    AND " & utlData.DbString(New Date(intYear, 12, 31))
		strSQL &= " GROUP BY [EmployeeID]"

		Return glbConnections.Connection.GetDictionary(Of String, Decimal)(strSQL, 0, 1)

	End Function

	''' <summary>
	''' Uses the same filter as GetYTDWCBEligible but sums WCBAmount. Keep the two WHERE clauses in
	''' step so eligible wages and amounts cover the same rows.
	''' </summary>
	Public Shared Function GetYTDWCBAmount(ByVal strProvince As String, ByVal intYear As Integer) As Dictionary(Of String, Decimal)

		Dim strSQL As String

		strSQL = "SELECT [EmployeeID], SUM([WCBAmount])"
		strSQL &= " FROM [PayCheques] "
		strSQL &= " WHERE  [WCBPayrollRemittanceID] IS NOT NULL"
		strSQL &= " AND [WCBTaxTable] = " & utlData.DbString(strProvince)
		strSQL &= " AND [ChequeDate] BETWEEN "
		strSQL &= "        " & utlData.DbString(New Date(intYear, 1, 1))
		strSQL &= "    AND " & utlData.DbString(New Date(intYear, 12, 31))
		strSQL &= " GROUP BY [EmployeeID]"

		Return glbConnections.Connection.GetDictionary(Of String, Decimal)(strSQL, 0, 1)

	End Function

	''' <summary>
	''' Picks reversing cheques (PayChequeIDBeingReversed set) for the province whose ChequeDate
	''' lies between dtmFrom and dtmTo inclusive. They must have no WCBPayrollRemittanceID yet and a
	''' nonzero WCBAmount, so this is the unremitted counterpart of the rows the YTD sums include.
	''' </summary>
	Public Shared Function GetListUnremittedWCBReversals(ByVal strProvince As String, ByVal dtmFrom As Date, ByVal dtmTo As Date) As List(Of clsGXPayCheques)

		Return GetList("[PayChequeIDBeingReversed] IS NOT NULL" &
						" AND [WCBTaxTable] = " & utlData.DbString(strProvince) &
						" AND [ChequeDate] BETWEEN " &
						"        " & utlData.DbString(dtmFrom) &
						"    AND " & utlData.DbString(dtmTo) &
					   " AND [WCBPayrollRemittanceID] IS NULL" &
					   " AND [WCBAmount] <> " & utlData.DbString(Decimal.Zero), String.Empty)

	End Function

End Class
