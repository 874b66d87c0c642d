''' <summary>
''' Reads and writes rows of the [TransactionDetails] table by building SQL text from values quoted
''' through utlData, running it on the shared glbConnections.Connection, and turning each result row
''' into a clsGXTransactionDetails. Every read goes through GetSelectString, whose fixed column
''' order must match the ordinals used in MapToObject. The list, dictionary and hashtable readers
''' all loop over a clsDbReader the same way and close it afterwards. Insert, Update and Delete
''' notify prvGXBalances around each write. Every bulk delete loads the matching rows and removes
''' them one at a time through Delete, so each removed row is also reported to prvGXBalances.
''' </summary>
Friend Class prvGXTransactionDetails

	''' <summary>
	''' Assigns new GUIDs from the connection to RowID or TransactionDetailID when either is empty,
	''' before the statement is built, so the caller's object holds the generated keys afterwards.
	''' Returns the row count that Execute reports.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXTransactionDetails) As Integer

		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid

		If obj.TransactionDetailID = String.Empty Then obj.TransactionDetailID = glbConnections.Connection.GetGuid

		' The column list and the VALUES list are parallel: the Nth column name pairs with the Nth
		' value below. Adding, removing or reordering a column means changing both lists together,
		' and also the UPDATE, the SELECT in GetSelectString and the ordinals in MapToObject.
		Dim sql As String = "INSERT INTO [TransactionDetails] ("
		sql &= "[RowID],"
		sql &= "[TransactionDetailID],"
		sql &= "[TransactionID],"
		sql &= "[TransactionDetailType],"
		sql &= "[AccountID],"
		sql &= "[ContactID],"
		sql &= "[Description],"
		sql &= "[Quantity],"
		sql &= "[QuantityLabel],"
		sql &= "[Amount],"
		sql &= "[ScreenAmount],"
		sql &= "[GSTAmount],"
		sql &= "[ScreenGSTAmount],"
		sql &= "[PSTAmount],"
		sql &= "[ScreenPSTAmount],"
		sql &= "[PSTUsed],"
		sql &= "[ScreenPSTUsed],"
		sql &= "[ScreenPSTChecked],"
		sql &= "[GSTUsed],"
		sql &= "[TaxCode],"
		sql &= "[DetailRowOrder],"
		sql &= "[DetailRowGroup],"
		sql &= "[DetailRowParentID],"
		sql &= "[DetailRowType],"
		sql &= "[GSTRemittanceID],"
		sql &= "[PSTRemittanceID],"
		sql &= "[Column],"
		sql &= "[CapitalAssetID],"
		sql &= "[InventoryTransactionType],"
		sql &= "[AgriStabilityCommodityID],"
		sql &= "[TransactionDetailIDBeingReversed],"
		sql &= "[TransactionIDBeingPaidOff],"
		sql &= "[ItemClearedOnBankRec]) VALUES ("
		' Key and reference columns such as TransactionID, AccountID and the remittance IDs go
		' through DbStringFK, while the row's own keys and plain data go through DbString. A new
		' reference column should follow the same per-column split.
		sql &= utlData.DbString(obj.RowID) & ","
		sql &= utlData.DbString(obj.TransactionDetailID) & ","
		sql &= utlData.DbStringFK(obj.TransactionID) & ","
		sql &= utlData.DbString(obj.TransactionDetailType) & ","
		sql &= utlData.DbStringFK(obj.AccountID) & ","
		sql &= utlData.DbStringFK(obj.ContactID) & ","
		sql &= utlData.DbString(obj.Description) & ","
		sql &= utlData.DbString(obj.Quantity) & ","
		sql &= utlData.DbString(obj.QuantityLabel) & ","
		sql &= utlData.DbString(obj.Amount) & ","
		sql &= utlData.DbString(obj.ScreenAmount) & ","
		sql &= utlData.DbString(obj.GSTAmount) & ","
		sql &= utlData.DbString(obj.ScreenGSTAmount) & ","
		sql &= utlData.DbString(obj.PSTAmount) & ","
		sql &= utlData.DbString(obj.ScreenPSTAmount) & ","
		sql &= utlData.DbString(obj.PSTUsed) & ","
		sql &= utlData.DbString(obj.ScreenPSTUsed) & ","
		sql &= utlData.DbString(obj.ScreenPSTChecked) & ","
		sql &= utlData.DbString(obj.GSTUsed) & ","
		sql &= utlData.DbString(obj.TaxCode) & ","
		sql &= utlData.DbString(obj.DetailRowOrder) & ","
		sql &= utlData.DbString(obj.DetailRowGroup) & ","
		sql &= utlData.DbStringFK(obj.DetailRowParentID) & ","
		sql &= utlData.DbString(obj.DetailRowType) & ","
		sql &= utlData.DbStringFK(obj.GSTRemittanceID) & ","
		sql &= utlData.DbStringFK(obj.PSTRemittanceID) & ","
		sql &= utlData.DbString(obj.Column) & ","
		sql &= utlData.DbStringFK(obj.CapitalAssetID) & ","
		sql &= utlData.DbString(obj.InventoryTransactionType) & ","
		sql &= utlData.DbStringFK(obj.AgriStabilityCommodityID) & ","
		sql &= utlData.DbStringFK(obj.TransactionDetailIDBeingReversed) & ","
		sql &= utlData.DbStringFK(obj.TransactionIDBeingPaidOff) & ","
		sql &= utlData.DbString(obj.ItemClearedOnBankRec) & ");"

		' Do it
		Dim rows As Integer = glbConnections.Connection.Execute(sql)

		' Cache
		prvGXBalances.CacheEvent(obj)

        ' prvGXBalances.CacheEvent has already run by this point, whether or not the INSERT
        ' affected a row. The count returned comes straight from Execute.
        Return rows

	End Function

	''' <summary>
	''' The order is fixed: CacheEventPre first, then the UPDATE, then CacheEvent. This way the
	''' first notification happens while the table still holds the old row and the second after it
	''' holds the new one. Returns the row count from Execute.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXTransactionDetails) As Integer

		' Cache
		prvGXBalances.CacheEventPre(obj)

		' RowID and TransactionDetailID are absent from the SET list. The row is found by
		' TransactionDetailID through GetPkWhereClause, and RowID is left as stored.
		Dim sql As String = "UPDATE [TransactionDetails] SET "
		sql &= "[TransactionID] = " & utlData.DbStringFK(obj.TransactionID) & ","
		sql &= "[TransactionDetailType] = " & utlData.DbString(obj.TransactionDetailType) & ","
		sql &= "[AccountID] = " & utlData.DbStringFK(obj.AccountID) & ","
		sql &= "[ContactID] = " & utlData.DbStringFK(obj.ContactID) & ","
		sql &= "[Description] = " & utlData.DbString(obj.Description) & ","
		sql &= "[Quantity] = " & utlData.DbString(obj.Quantity) & ","
		sql &= "[QuantityLabel] = " & utlData.DbString(obj.QuantityLabel) & ","
		sql &= "[Amount] = " & utlData.DbString(obj.Amount) & ","
		sql &= "[ScreenAmount] = " & utlData.DbString(obj.ScreenAmount) & ","
		sql &= "[GSTAmount] = " & utlData.DbString(obj.GSTAmount) & ","
		sql &= "[ScreenGSTAmount] = " & utlData.DbString(obj.ScreenGSTAmount) & ","
		sql &= "[PSTAmount] = " & utlData.DbString(obj.PSTAmount) & ","
		sql &= "[ScreenPSTAmount] = " & utlData.DbString(obj.ScreenPSTAmount) & ","
		sql &= "[PSTUsed] = " & utlData.DbString(obj.PSTUsed) & ","
		sql &= "[ScreenPSTUsed] = " & utlData.DbString(obj.ScreenPSTUsed) & ","
		sql &= "[ScreenPSTChecked] = " & utlData.DbString(obj.ScreenPSTChecked) & ","
		sql &= "[GSTUsed] = " & utlData.DbString(obj.GSTUsed) & ","
		sql &= "[TaxCode] = " & utlData.DbString(obj.TaxCode) & ","
		sql &= "[DetailRowOrder] = " & utlData.DbString(obj.DetailRowOrder) & ","
		sql &= "[DetailRowGroup] = " & utlData.DbString(obj.DetailRowGroup) & ","
		sql &= "[DetailRowParentID] = " & utlData.DbStringFK(obj.DetailRowParentID) & ","
		sql &= "[DetailRowType] = " & utlData.DbString(obj.DetailRowType) & ","
		sql &= "[GSTRemittanceID] = " & utlData.DbStringFK(obj.GSTRemittanceID) & ","
		sql &= "[PSTRemittanceID] = " & utlData.DbStringFK(obj.PSTRemittanceID) & ","
		sql &= "[Column] = " & utlData.DbString(obj.Column) & ","
		sql &= "[CapitalAssetID] = " & utlData.DbStringFK(obj.CapitalAssetID) & ","
		sql &= "[InventoryTransactionType] = " & utlData.DbString(obj.InventoryTransactionType) & ","
		sql &= "[AgriStabilityCommodityID] = " & utlData.DbStringFK(obj.AgriStabilityCommodityID) & ","
		sql &= "[TransactionDetailIDBeingReversed] = " & utlData.DbStringFK(obj.TransactionDetailIDBeingReversed) & ","
		sql &= "[TransactionIDBeingPaidOff] = " & utlData.DbStringFK(obj.TransactionIDBeingPaidOff) & ","
		sql &= "[ItemClearedOnBankRec] = " & utlData.DbString(obj.ItemClearedOnBankRec)
		' This WHERE limits the statement to the single key value taken from obj. If no stored row
		' has that TransactionDetailID, Execute reports 0 rows.
		sql &= GetPkWhereClause(obj)

		Dim rows As Integer = glbConnections.Connection.Execute(sql)

		' Cache
		prvGXBalances.CacheEvent(obj)

		Return rows

	End Function

	''' <summary>
	''' Builds the full SELECT, then splices in a row limit. Substring(7) drops the seven characters
	''' "SELECT " that the two-argument overload always starts with. For intRows 5, "SELECT [RowID],
	''' ..." becomes "SELECT TOP(" plus DbString(5) plus ") [RowID], ...", and any WHERE and ORDER
	''' BY are kept.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
		' Get Full Select String
		Dim sql As String = GetSelectString(strWhere, strOrderBy)
		' Change First Part to SELECT TOP(x)
		sql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & sql.Substring(7)
		Return sql
	End Function

	''' <summary>
	''' The column order here fixes the reader ordinals used by MapToObject: RowID is 0 and
	''' ItemClearedOnBankRec is 32. WHERE and ORDER BY are appended only when their text is
	''' non-empty. Len returns 0 for Nothing, so both Nothing and "" mean no clause.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

		Dim sql As String = "SELECT "
		sql &= "[RowID], [TransactionDetailID], [TransactionID], [TransactionDetailType], [AccountID], [ContactID], [Description], [Quantity], [QuantityLabel], [Amount], [ScreenAmount], [GSTAmount], [ScreenGSTAmount], [PSTAmount], [ScreenPSTAmount], [PSTUsed], [ScreenPSTUsed], [ScreenPSTChecked], [GSTUsed], [TaxCode], [DetailRowOrder], [DetailRowGroup], [DetailRowParentID], [DetailRowType], [GSTRemittanceID], [PSTRemittanceID], [Column], [CapitalAssetID], [InventoryTransactionType], [AgriStabilityCommodityID], [TransactionDetailIDBeingReversed], [TransactionIDBeingPaidOff], [ItemClearedOnBankRec] "
		sql &= "FROM [TransactionDetails]"

		If Len(strWhere) > 0 Then
			sql = sql & " WHERE " & strWhere
		End If

		If Len(strOrderBy) > 0 Then
			sql = sql & " ORDER BY " & strOrderBy
		End If

		Return sql

	End Function

	''' <summary>
	''' Uses a count rather than reading rows; any count above zero is treated as existing.
	''' </summary>
	Public Shared Function Exists(ByVal strTransactionDetailID As String) As Boolean
		Dim strWhere As String = Nothing
		strWhere = "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID)
		Return (Count(strWhere) > 0)
	End Function

	''' <summary>
	''' Unlike Exists, this requires exactly one match, so a count of 2 for the same RowID returns
	''' False.
	''' </summary>
	Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
		Dim strWhere As String = "[RowID] = " & utlData.DbStringFK(strRowID)
		Return (glbConnections.Connection.Count("[TransactionDetails]", strWhere) = 1)
	End Function

	''' <summary>
	''' strWhere is handed to the connection's Count unchanged. CountAll passes an empty string
	''' here.
	''' </summary>
	Public Shared Function Count(ByVal strWhere As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", strWhere)
	End Function

	''' <summary>
	''' The returned text begins with a space, so Update can append it directly after its last SET
	''' assignment.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXTransactionDetails) As String

		Dim sql As String = " WHERE "
		sql &= "[TransactionDetailID] = " & utlData.DbString(obj.TransactionDetailID)
		Return sql

	End Function

	''' <summary>
	''' The caller receives an open reader and is responsible for closing it, as every loop in this
	''' class does once Read returns False.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function

	''' <summary>
	''' Same as the two-argument form but limited to intRows rows through the TOP overload of
	''' GetSelectString.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function

	''' <summary>
	''' Uses the same columns, filter and ordering text as the unlimited GetDataReader, but returns
	''' the result as a DataSet.
	''' </summary>
	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function

	''' <summary>
	''' Reads the reader's current row by ordinal, 0 through 32, which stays correct only while
	''' GetSelectString keeps the same column order. It does not advance the reader, so callers call
	''' Read before each use.
	''' </summary>
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXTransactionDetails

		Dim obj As New clsGXTransactionDetails
		With obj
			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.TransactionDetailID, 1)
			rdr.MapValue(.TransactionID, 2)
			rdr.MapValue(.TransactionDetailType, 3)
			rdr.MapValue(.AccountID, 4)
			rdr.MapValue(.ContactID, 5)
			rdr.MapValue(.Description, 6)
			rdr.MapValue(.Quantity, 7)
			rdr.MapValue(.QuantityLabel, 8)
			rdr.MapValue(.Amount, 9)
			rdr.MapValue(.ScreenAmount, 10)
			rdr.MapValue(.GSTAmount, 11)
			rdr.MapValue(.ScreenGSTAmount, 12)
			rdr.MapValue(.PSTAmount, 13)
			rdr.MapValue(.ScreenPSTAmount, 14)
			rdr.MapValue(.PSTUsed, 15)
			rdr.MapValue(.ScreenPSTUsed, 16)
			rdr.MapValue(.ScreenPSTChecked, 17)
			rdr.MapValue(.GSTUsed, 18)
			rdr.MapValue(.TaxCode, 19)
			rdr.MapValue(.DetailRowOrder, 20)
			rdr.MapValue(.DetailRowGroup, 21)
			rdr.MapValue(.DetailRowParentID, 22)
			rdr.MapValue(.DetailRowType, 23)
			rdr.MapValue(.GSTRemittanceID, 24)
			rdr.MapValue(.PSTRemittanceID, 25)
			rdr.MapValue(.Column, 26)
			rdr.MapValue(.CapitalAssetID, 27)
			rdr.MapValue(.InventoryTransactionType, 28)
			rdr.MapValue(.AgriStabilityCommodityID, 29)
			rdr.MapValue(.TransactionDetailIDBeingReversed, 30)
			rdr.MapValue(.TransactionIDBeingPaidOff, 31)
			rdr.MapValue(.ItemClearedOnBankRec, 32)
		End With
		Return obj

	End Function

	''' <summary>
	''' Keys each object by GetListKey. Hashtable.Add throws ArgumentException if two selected rows
	''' give the same key.
	''' </summary>
	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

		Dim tbl As New Hashtable
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)

		Do While rdr.Read

			Dim obj As clsGXTransactionDetails = MapToObject(rdr)
			tbl.Add(obj.GetListKey, obj)

		Loop

		rdr.Close()
		Return tbl

	End Function

	''' <summary>
	''' Untyped counterpart of GetList. Items keep the order the reader returns, which follows
	''' strOrderBy when it is given.
	''' </summary>
	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

		Dim list As New ArrayList
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)

		Do While rdr.Read

			Dim obj As clsGXTransactionDetails = MapToObject(rdr)
			list.Add(obj)

		Loop

		rdr.Close()
		Return list

	End Function

	''' <summary>
	''' This is the reader loop behind most of the By helpers and behind DeleteWhere. With an empty
	''' strOrderBy no ORDER BY is sent, so the database decides the row order.
	''' </summary>
	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXTransactionDetails)

		Dim myList As New List(Of clsGXTransactionDetails)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy)

		Do While rdr.Read

			Dim obj As clsGXTransactionDetails = MapToObject(rdr)
			myList.Add(obj)

		Loop

		rdr.Close()
		Return myList

	End Function

	''' <summary>
	''' Same loop as GetList but over the TOP-limited reader. For example, intRows 10 with
	''' "[DetailRowOrder]" yields at most ten objects, taken in DetailRowOrder order.
	''' </summary>
	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXTransactionDetails)

		Dim myList As New List(Of clsGXTransactionDetails)
		Dim rdr As clsDbReader

		rdr = GetDataReader(strWhere, strOrderBy, intRows)

		Do While rdr.Read

			Dim obj As clsGXTransactionDetails = MapToObject(rdr)
			myList.Add(obj)

		Loop

		rdr.Close()
		Return myList

	End Function

	''' <summary>
	''' The empty filter adds no WHERE clause, so every row of the table comes back, sorted by
	''' DetailRowOrder across all transactions together.
	''' </summary>
	Public Shared Function GetListAll() As List(Of clsGXTransactionDetails)
		Return GetList("", "[DetailRowOrder]")
    End Function

    ''' <summary>
    ''' Dictionary.Add throws on a repeated GetListKey, so the keys must be unique among the
    ''' selected rows.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXTransactionDetails)

        Dim tbl As New Dictionary(Of String, clsGXTransactionDetails)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read

            Dim obj As clsGXTransactionDetails = MapToObject(rdr)
            tbl.Add(obj.GetListKey, obj)

        Loop

        rdr.Close()
        Return tbl

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("", "[DetailRowOrder]")
    End Function

    ''' <summary>
    ''' Sends an empty filter to Count, the same empty filter that GetListAll and DeleteAll use for
    ''' the whole table.
    ''' </summary>
    Public Shared Function CountAll() As Integer
		Dim sWhere As String = Nothing
		sWhere = ""
		' Do it
		CountAll = Count(sWhere)
	End Function

	''' <summary>
	''' An empty ID returns Nothing before any query is run. Otherwise the loop overwrites obj for
	''' each row read, so Nothing means no match, and if several rows matched, the last one read is
	''' returned.
	''' </summary>
	Public Shared Function GetByKey(ByVal strTransactionDetailID As String) As clsGXTransactionDetails
		Dim obj As clsGXTransactionDetails = Nothing
		Dim strWhere As String = Nothing
		Dim strOrderBy As String = Nothing
		Dim rdr As clsDbReader
		strWhere = "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID)
		strOrderBy = ""
		If strTransactionDetailID = String.Empty Then
			Return Nothing
		End If
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function

	''' <summary>
	''' Has no empty-string check, unlike GetByKey. The result is the last matching row read, or
	''' Nothing when none matched.
	''' </summary>
	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXTransactionDetails
		Dim obj As clsGXTransactionDetails = Nothing
		Dim strWhere As String = Nothing
		Dim strOrderBy As String = Nothing
		Dim rdr As clsDbReader
		strWhere = "[RowID] = " & utlData.DbString(strRowID)
		strOrderBy = ""
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function

	''' <summary>
	''' Private: deletes requested from outside this class reach it only through Delete, which adds
	''' the prvGXBalances notification.
	''' </summary>
	Private Shared Function DeleteByKey(ByVal strTransactionDetailID As String) As Integer
		Dim sql As String
		Dim intRowsAffected As Integer
		sql = "DELETE FROM [TransactionDetails] WHERE "
		sql &= "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID)

		' Do it
		intRowsAffected = glbConnections.Connection.Execute(sql)

		Return intRowsAffected
	End Function

	''' <summary>
	''' Only obj.TransactionDetailID decides which row is removed. CacheEvent then receives the
	''' caller's object as it was passed, not a fresh read from the table.
	''' </summary>
	Public Shared Function Delete(ByRef obj As clsGXTransactionDetails) As Integer
		Dim intReturnValue As Integer
		intReturnValue = DeleteByKey(obj.TransactionDetailID)

		prvGXBalances.CacheEvent(obj)

		Return intReturnValue
	End Function

	''' <summary>
	''' Loads the matching rows first and deletes them one at a time, so each removal gets its own
	''' CacheEvent. The return value sums the per-row counts; three matches each returning 1 give 3.
	''' An empty strWhere selects, and so deletes, every row.
	''' </summary>
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
		' Assigning Nothing to an Integer gives 0, so the running sum starts at zero.
		Dim intReturnValue As Integer = Nothing
		For Each obj As clsGXTransactionDetails In GetList(strWhere, "")
			intReturnValue += Delete(obj)
		Next
		Return intReturnValue
	End Function

	''' <summary>
	''' Goes through DeleteWhere with no filter, so the whole table is removed row by row, with a
	''' notification for each row.
	''' </summary>
	Public Shared Function DeleteAll() As Integer
		Dim sWhere As String
		sWhere = ""
		DeleteAll = DeleteWhere(sWhere)
	End Function

	''' <summary>
	''' Each reference column from here on gets the same four helpers: a Count, a GetList ordered by
	''' DetailRowOrder, a GetDictionary with no ordering, and a Delete that runs through DeleteWhere
	''' so per-row notifications still happen. Each of them quotes the value with DbStringFK.
	''' </summary>
	Public Shared Function CountByTransactionID(ByVal strTransactionID As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", "[TransactionID] = " & utlData.DbStringFK(strTransactionID))
	End Function

	Public Shared Function GetListByTransactionID(ByVal strTransactionID As String) As List(Of clsGXTransactionDetails)
		Return GetList("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "[DetailRowOrder]")
    End Function

    Public Shared Function GetDictionaryByTransactionID(ByVal strTransactionID As String) As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")
    End Function

    ''' <summary>
    ''' Removes every detail line carrying this TransactionID, one row at a time through Delete.
    ''' </summary>
    Public Shared Function DeleteByTransactionID(ByVal strTransactionID As String) As Integer
		Return DeleteWhere("[TransactionID] = " & utlData.DbStringFK(strTransactionID))
	End Function

	Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
	End Function

	Public Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXTransactionDetails)
		Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "[DetailRowOrder]")
    End Function

    Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function

    Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
		Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
	End Function

	Public Shared Function CountByContactID(ByVal strContactID As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", "[ContactID] = " & utlData.DbStringFK(strContactID))
	End Function

	Public Shared Function GetListByContactID(ByVal strContactID As String) As List(Of clsGXTransactionDetails)
		Return GetList("[ContactID] = " & utlData.DbStringFK(strContactID), "[DetailRowOrder]")
    End Function

    Public Shared Function GetDictionaryByContactID(ByVal strContactID As String) As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("[ContactID] = " & utlData.DbStringFK(strContactID), "")
    End Function

    Public Shared Function DeleteByContactID(ByVal strContactID As String) As Integer
		Return DeleteWhere("[ContactID] = " & utlData.DbStringFK(strContactID))
	End Function

	Public Shared Function CountByDetailRowParentID(ByVal strDetailRowParentID As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", "[DetailRowParentID] = " & utlData.DbStringFK(strDetailRowParentID))
	End Function

	Public Shared Function GetListByDetailRowParentID(ByVal strDetailRowParentID As String) As List(Of clsGXTransactionDetails)
		Return GetList("[DetailRowParentID] = " & utlData.DbStringFK(strDetailRowParentID), "[DetailRowOrder]")
    End Function

    Public Shared Function GetDictionaryByDetailRowParentID(ByVal strDetailRowParentID As String) As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("[DetailRowParentID] = " & utlData.DbStringFK(strDetailRowParentID), "")
    End Function

    ''' <summary>
    ''' Deletes only rows whose DetailRowParentID equals the given value. Rows whose parent is one
    ''' of those deleted rows are not followed or removed.
    ''' </summary>
    Public Shared Function DeleteByDetailRowParentID(ByVal strDetailRowParentID As String) As Integer
		Return DeleteWhere("[DetailRowParentID] = " & utlData.DbStringFK(strDetailRowParentID))
	End Function

	Public Shared Function CountByGSTRemittanceID(ByVal strGSTRemittanceID As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", "[GSTRemittanceID] = " & utlData.DbStringFK(strGSTRemittanceID))
	End Function

	Public Shared Function GetListByGSTRemittanceID(ByVal strGSTRemittanceID As String) As List(Of clsGXTransactionDetails)
		Return GetList("[GSTRemittanceID] = " & utlData.DbStringFK(strGSTRemittanceID), "[DetailRowOrder]")
    End Function

    Public Shared Function GetDictionaryByGSTRemittanceID(ByVal strGSTRemittanceID As String) As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("[GSTRemittanceID] = " & utlData.DbStringFK(strGSTRemittanceID), "")
    End Function

    Public Shared Function DeleteByGSTRemittanceID(ByVal strGSTRemittanceID As String) As Integer
		Return DeleteWhere("[GSTRemittanceID] = " & utlData.DbStringFK(strGSTRemittanceID))
	End Function

	Public Shared Function CountByPSTRemittanceID(ByVal strPSTRemittanceID As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", "[PSTRemittanceID] = " & utlData.DbStringFK(strPSTRemittanceID))
	End Function

	Public Shared Function GetListByPSTRemittanceID(ByVal strPSTRemittanceID As String) As List(Of clsGXTransactionDetails)
		Return GetList("[PSTRemittanceID] = " & utlData.DbStringFK(strPSTRemittanceID), "[DetailRowOrder]")
    End Function

    Public Shared Function GetDictionaryByPSTRemittanceID(ByVal strPSTRemittanceID As String) As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("[PSTRemittanceID] = " & utlData.DbStringFK(strPSTRemittanceID), "")
    End Function

    Public Shared Function DeleteByPSTRemittanceID(ByVal strPSTRemittanceID As String) As Integer
		Return DeleteWhere("[PSTRemittanceID] = " & utlData.DbStringFK(strPSTRemittanceID))
	End Function

	Public Shared Function CountByCapitalAssetID(ByVal strCapitalAssetID As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", "[CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID))
	End Function

	Public Shared Function GetListByCapitalAssetID(ByVal strCapitalAssetID As String) As List(Of clsGXTransactionDetails)
		Return GetList("[CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID), "[DetailRowOrder]")
    End Function

    Public Shared Function GetDictionaryByCapitalAssetID(ByVal strCapitalAssetID As String) As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("[CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID), "")
    End Function

    Public Shared Function DeleteByCapitalAssetID(ByVal strCapitalAssetID As String) As Integer
		Return DeleteWhere("[CapitalAssetID] = " & utlData.DbStringFK(strCapitalAssetID))
	End Function

	Public Shared Function CountByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", "[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))
	End Function

	Public Shared Function GetListByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As List(Of clsGXTransactionDetails)
		Return GetList("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), "[DetailRowOrder]")
    End Function

    Public Shared Function GetDictionaryByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), "")
    End Function

    Public Shared Function DeleteByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As Integer
		Return DeleteWhere("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))
	End Function

	Public Shared Function CountByTransactionDetailIDBeingReversed(ByVal strTransactionDetailIDBeingReversed As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", "[TransactionDetailIDBeingReversed] = " & utlData.DbStringFK(strTransactionDetailIDBeingReversed))
	End Function

	''' <summary>
	''' Returns the detail rows whose TransactionDetailIDBeingReversed points at the given detail
	''' ID, in DetailRowOrder order.
	''' </summary>
	Public Shared Function GetListByTransactionDetailIDBeingReversed(ByVal strTransactionDetailIDBeingReversed As String) As List(Of clsGXTransactionDetails)
		Return GetList("[TransactionDetailIDBeingReversed] = " & utlData.DbStringFK(strTransactionDetailIDBeingReversed), "[DetailRowOrder]")
    End Function

    Public Shared Function GetDictionaryByTransactionDetailIDBeingReversed(ByVal strTransactionDetailIDBeingReversed As String) As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("[TransactionDetailIDBeingReversed] = " & utlData.DbStringFK(strTransactionDetailIDBeingReversed), "")
    End Function

    Public Shared Function DeleteByTransactionDetailIDBeingReversed(ByVal strTransactionDetailIDBeingReversed As String) As Integer
		Return DeleteWhere("[TransactionDetailIDBeingReversed] = " & utlData.DbStringFK(strTransactionDetailIDBeingReversed))
	End Function

	Public Shared Function CountByTransactionIDBeingPaidOff(ByVal strTransactionIDBeingPaidOff As String) As Integer
		Return glbConnections.Connection.Count("[TransactionDetails]", "[TransactionIDBeingPaidOff] = " & utlData.DbStringFK(strTransactionIDBeingPaidOff))
	End Function

	Public Shared Function GetListByTransactionIDBeingPaidOff(ByVal strTransactionIDBeingPaidOff As String) As List(Of clsGXTransactionDetails)
		Return GetList("[TransactionIDBeingPaidOff] = " & utlData.DbStringFK(strTransactionIDBeingPaidOff), "[DetailRowOrder]")
    End Function

    Public Shared Function GetDictionaryByTransactionIDBeingPaidOff(ByVal strTransactionIDBeingPaidOff As String) As Dictionary(Of String, clsGXTransactionDetails)
        Return GetDictionary("[TransactionIDBeingPaidOff] = " & utlData.DbStringFK(strTransactionIDBeingPaidOff), "")
    End Function

    Public Shared Function DeleteByTransactionIDBeingPaidOff(ByVal strTransactionIDBeingPaidOff As String) As Integer
		Return DeleteWhere("[TransactionIDBeingPaidOff] = " & utlData.DbStringFK(strTransactionIDBeingPaidOff))
	End Function

	''' <summary>
	''' Filters on both TransactionID and DetailRowOrder, quoting TransactionID with DbString rather
	''' than DbStringFK. If more than one row matches, the last one read is returned; with no match
	''' the result is Nothing.
	''' </summary>
	Public Shared Function GetByTransactionIDDetailRowOrder(ByVal strTransactionID As String, ByVal intDetailRowOrder As Integer) As clsGXTransactionDetails
		Dim obj As clsGXTransactionDetails = Nothing
		Dim strWhere As String = Nothing
		Dim strOrderBy As String = Nothing
		Dim rdr As clsDbReader
		strWhere = "[TransactionID] = " & utlData.DbString(strTransactionID) & " AND "
		strWhere &= "[DetailRowOrder] = " & utlData.DbString(intDetailRowOrder)
		strOrderBy = ""
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function
    ''' <summary>
    ''' blnGST chooses whether GSTRemittanceID or PSTRemittanceID is set. strTransDetailIDs is
    ''' placed inside IN (...) exactly as given, so the caller supplies an already quoted,
    ''' comma-separated list. Two IDs therefore need to arrive as "'a','b'". Returns True when
    ''' Execute reports at least one changed row.
    ''' </summary>
    Public Shared Function UpdateTaxRemittanceIDs(ByVal blnGST As Boolean, ByVal strRemittanceID As String, ByVal strTransDetailIDs As String) As Boolean
        Dim sSql As String = String.Empty
        ' GST or PST
        sSql = "UPDATE [TransactionDetails]"
        If blnGST Then
            sSql &= " SET [GSTRemittanceID] = " & utlData.DbString(strRemittanceID)
        Else
            sSql &= " SET [PSTRemittanceID] = " & utlData.DbString(strRemittanceID)
        End If
        ' Transaction Details
        sSql &= " WHERE [TransactionDetailID] IN (" & strTransDetailIDs & ")"
        ' Do it
        Return (glbConnections.Connection.Execute(sSql) > 0)
    End Function
    ''' <summary>
    ''' The ParamArray may be empty. In that case only the TransactionID filter applies and every
    ''' detail of that transaction is returned. The type list is quoted as a whole by DbStringList,
    ''' and no ORDER BY is sent.
    ''' </summary>
    Public Shared Function GetListByTransactionIDAndTransactionDetailTypes(ByVal strTransactionID As String, ByVal ParamArray astrTransactionDetailType() As String) As List(Of clsGXTransactionDetails)

        Dim sWhere As String = "TransactionID = " & utlData.DbString(strTransactionID)
        If astrTransactionDetailType.Length > 0 Then
            sWhere &= " AND TransactionDetailType IN (" & utlData.DbStringList(astrTransactionDetailType) & ")"
        End If

        Return GetList(sWhere, "")

    End Function
    ''' <summary>
    ''' Counts the account's details whose AgriStabilityCommodityID is NULL or whose
    ''' InventoryTransactionType is empty. The parentheses make the account filter and the
    ''' NoReversalsSql filter apply to both alternatives.
    ''' </summary>
    Public Shared Function GetCountInventoryWithoutDetail(ByVal strAccountID As String) As Integer
        GetCountInventoryWithoutDetail = Count("[AccountID] = " & utlData.DbString(strAccountID) & " AND ([AgriStabilityCommodityID] IS NULL OR [InventoryTransactionType] = " & utlData.DbString("") & ")" & " AND " & NoReversalsSql())
    End Function

    ''' <summary>
    ''' Keeps details whose parent transaction has a TransactionDate within dtmMinDate to
    ''' dtmMaxDate, with both ends included. The test is a correlated EXISTS, not a join, so each
    ''' detail appears at most once and dictionary keys are not repeated by the query itself.
    ''' blnNoReversals adds the NoReversalsSql condition.
    ''' </summary>
    Public Shared Function GetDictionaryByAccountIDAndDate(ByVal strAccountID As String, ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnNoReversals As Boolean) As Dictionary(Of String, clsGXTransactionDetails)
        Dim sWhere As String = "[AccountID] = " & utlData.DbString(strAccountID)
        sWhere &= " AND EXISTS"
        sWhere &= " (SELECT NULL FROM [Transactions] WHERE [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND [Transactions].[TransactionDate] >= " & utlData.DbString(dtmMinDate) & " AND [Transactions].[TransactionDate] <= " & utlData.DbString(dtmMaxDate) & ") "
        If blnNoReversals Then
            sWhere &= " AND " & NoReversalsSql()
        End If
        Return GetDictionary(sWhere, "")
    End Function

    ''' <summary>
    ''' List form of the same account, date range and optional reversal filter as
    ''' GetDictionaryByAccountIDAndDate. No ORDER BY is sent.
    ''' </summary>
    Public Shared Function GetListByAccountIDAndDate(ByVal strAccountID As String, ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnNoReversals As Boolean) As List(Of clsGXTransactionDetails)
        Dim sWhere As String = "[AccountID] = " & utlData.DbString(strAccountID)
        sWhere &= " AND EXISTS"
        sWhere &= " (SELECT NULL FROM [Transactions] WHERE [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND [Transactions].[TransactionDate] >= " & utlData.DbString(dtmMinDate) & " AND [Transactions].[TransactionDate] <= " & utlData.DbString(dtmMaxDate) & ") "
        If blnNoReversals Then
            sWhere &= " AND " & NoReversalsSql()
        End If
        Return GetList(sWhere, "")
    End Function

    ''' <summary>
    ''' This condition is correlated on [TransactionDetails].[TransactionID], so it works only
    ''' inside a query over TransactionDetails. It keeps details whose transaction row has a NULL
    ''' TransactionIDBeingReversed. The leading and trailing spaces let callers join it with " AND "
    ''' directly.
    ''' </summary>
    Private Shared Function NoReversalsSql() As String
        Return " EXISTS(SELECT NULL FROM [Transactions] WHERE [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND [Transactions].[TransactionIDBeingReversed] IS NULL) "
    End Function

    ''' <summary>
    ''' Joins Transactions to TransactionDetails and, among the account's details that have a
    ''' commodity, returns the AgriStabilityCommodityID of the row with the highest AuditNumber.
    ''' When no row qualifies, the result is whatever GetItemString returns for an empty result.
    ''' </summary>
    Public Shared Function GetLastAgriStabilityCommodityIDUsedByAccountID(ByVal strAccountID As String) As String
        Dim strSql As String = "SELECT TOP(1) [AgristabilityCommodityID] "
        strSql &= "FROM "
        strSql &= "    [Transactions], "
        strSql &= "    [TransactionDetails] "
        strSql &= "WHERE "
        strSql &= "    [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND "
        strSql &= "    [TransactionDetails].[AccountID] = " & utlData.DbString(strAccountID) & " AND "
        strSql &= "    [AgriStabilityCommodityID] IS NOT NULL "
        strSql &= "ORDER BY "
        strSql &= "    [AuditNumber] DESC "
        Return glbConnections.Connection.GetItemString(strSql)

    End Function

    ''' <summary>
    ''' Looks only at Transactions, not at detail rows. It returns the TransactionID with the
    ''' highest AuditNumber among transactions that have the given type and description.
    ''' </summary>
    Public Shared Function GetLastTransactionIDByDescriptionType(ByVal strDescription As String, ByVal strTransactionType As String) As String
        Dim strSql As String = "SELECT TOP(1) [TransactionID] "
        strSql &= "FROM "
        strSql &= "    [Transactions] "
        strSql &= "WHERE "
        strSql &= "    [Transactions].[TransactionType] = " & utlData.DbString(strTransactionType) & " AND "
        strSql &= "    [Transactions].[Description] = " & utlData.DbString(strDescription)
        strSql &= "ORDER BY "
        strSql &= "    [AuditNumber] DESC "
        Return glbConnections.Connection.GetItemString(strSql)

    End Function

    ''' <summary>
    ''' True when the account has at least one detail whose TransactionDetailType is "O".
    ''' </summary>
    Public Shared Function HasOpeningBalance(ByVal strAccountID As String) As Boolean
        Dim strWhere As String = Nothing
        strWhere = "[TransactionDetailType] = " & utlData.DbString("O") & " AND "
        strWhere &= "[AccountID] = " & utlData.DbString(strAccountID)
        Return (Count(strWhere) > 0)
    End Function

    ''' <summary>
    ''' Sorted by TransactionID, so details of the same transaction come out next to each other.
    ''' </summary>
    Public Shared Function GetListByInventoryDetailType(ByVal sInvTransType As String) As List(Of clsGXTransactionDetails)
        Return GetList("InventoryTransactionType = " & utlData.DbString(sInvTransType), "TransactionID")
    End Function

    ''' <summary>
    ''' A detail qualifies when its transaction has TransactionType "P" or "R" and a NULL
    ''' TransactionIDBeingReversed, and its account's T1163Codes row has
    ''' ShowOnAgriStabilitySupplementary set to True. Using EXISTS keeps each detail at most once
    ''' even though three tables meet inside it. The results are grouped by TransactionID.
    ''' </summary>
    Public Shared Function GetDictionaryAgristabilityPayablesReceivablesDetails() As Dictionary(Of String, List(Of clsGXTransactionDetails))
        Dim ahtReturn As New Dictionary(Of String, List(Of clsGXTransactionDetails))
        Dim sWhere As String = "EXISTS ( "
        sWhere &= "    SELECT NULL FROM  "
        sWhere &= "        [Transactions], "
        sWhere &= "        [Accounts], "
        sWhere &= "        [T1163Codes] "
        sWhere &= "    WHERE "
        sWhere &= "        [Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND "
        sWhere &= "        [Accounts].[AccountID] = [TransactionDetails].[AccountID] AND "
        sWhere &= "        [Accounts].[T1163CodeID] = [T1163Codes].[T1163CodeID] AND  "
        sWhere &= "        [T1163Codes].[ShowOnAgriStabilitySupplementary] = " & utlData.DbString(True) & " AND "
        sWhere &= "        [Transactions].[TransactionType] IN (" & utlData.DbString("P") & ", " & utlData.DbString("R") & ") AND  "
        sWhere &= "        [Transactions].[TransactionIDBeingReversed] IS NULL) "
        For Each objDetail As clsGXTransactionDetails In GetList(sWhere, "")
            ' The first detail seen for a transaction creates its list, and later ones are
            ' appended. For example, three qualifying details of one transaction give one key
            ' whose list holds three items.
            If Not ahtReturn.ContainsKey(objDetail.TransactionID) Then
                ahtReturn.Add(objDetail.TransactionID, New List(Of clsGXTransactionDetails))
            End If
            ahtReturn(objDetail.TransactionID).Add(objDetail)
        Next
        Return ahtReturn
    End Function
    ''' <summary>
    ''' Runs the same query twice, swapping the placeholder for a different column each time. Only
    ''' Description and ScreenAmount are copied into a new object; every other property keeps its
    ''' default value. When nothing matches, the object is still returned, holding whatever
    ''' GetItemString and GetItemDecimal yield for no row.
    ''' </summary>
    Public Shared Function GetLastDetailForAccountAndTransactionScreen(ByVal strAccountID As String, ByVal strScreenEnteredWith As String) As clsGXTransactionDetails
        Dim strSql As String
        Dim objDetail As New clsGXTransactionDetails
        ' Construct SQL
        strSql = "SELECT TOP(1) [TransactionDetails].|PARAM| FROM [Transactions], [TransactionDetails] "
        strSql &= "WHERE "
        strSql &= "[Transactions].[TransactionID] = [TransactionDetails].[TransactionID] AND "
        strSql &= "[Transactions].[ScreenEnteredWith] = " & utlData.DbString(strScreenEnteredWith) & " AND "
        strSql &= "[Transactions].[TransactionIDBeingReversed] IS NULL AND "
        strSql &= "[TransactionDetails].[AccountID] = " & utlData.DbString(strAccountID) & " "
        ' The newest matching transaction by AuditNumber supplies both values. Transactions with a
        ' TransactionIDBeingReversed are excluded by the filter above.
        strSql &= "ORDER BY [Transactions].[AuditNumber] DESC "
        ' Get Result
        objDetail.Description = glbConnections.Connection.GetItemString(strSql.Replace("|PARAM|", "[Description]"))
        objDetail.ScreenAmount = glbConnections.Connection.GetItemDecimal(strSql.Replace("|PARAM|", "[ScreenAmount]"))
        ' The End
        GetLastDetailForAccountAndTransactionScreen = objDetail
    End Function

End Class
