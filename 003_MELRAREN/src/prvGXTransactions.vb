''' <summary>
''' Provides reads, writes and lookups for the [Transactions] table by building SQL text from
''' clsGXTransactions fields and running it through the shared glbConnections.Connection. Insert,
''' Update and Delete each write a synchronization log entry keyed by RowID and call
''' prvGXBalances.CacheEvent, and Update also calls CacheEventPre before it writes. Every read goes
''' through GetSelectString, which fixes the column order, then GetDataReader, then MapToObject,
''' which reads columns by position, so the select list and the mapping indexes must change
''' together. Many queries leave out reversing rows by requiring a null TransactionIDBeingReversed,
''' some always and some only when the ShowReversed preference is off.
''' </summary>
Friend Class prvGXTransactions

	''' <summary>
	''' Keeps only rows that do not reverse another transaction; GetListRecent uses this constant,
	''' while other queries below repeat the same condition inline, so a change here does not reach
	''' them.
	''' </summary>
	Const mcstrExcludeReversals As String = "[TransactionIDBeingReversed] IS NULL"

	'****************************************************************
	'**********  GENERAL functions
	'****************************************************************
	Public Shared Function Insert(ByRef obj As clsGXTransactions) As Integer

			' Empty keys are filled in before the SQL is built, and because obj is passed ByRef
			' the caller's variable holds the generated RowID, TransactionID, creation date and
			' audit number after the call.
			If obj.RowID = String.Empty Then
				obj.RowID = glbConnections.Connection.GetGuid
			End If

			' TransactionID is the row key used by Update, Delete and GetByKey, so it must be set
			' before the row is written.
			If obj.TransactionID = String.Empty Then
				obj.TransactionID = glbConnections.Connection.GetGuid
			End If

		' cndtEmptyDate marks an unset creation date, which is then taken from the connection's
		' GetServerDateTime.
		If obj.DateCreated = glbConstants.cndtEmptyDate Then
			obj.DateCreated = glbConnections.Connection.GetServerDateTime
		End If
		
		' An audit number of 0 means unassigned, and the value then comes from GetSequence on
		' [AuditNumber]; GetNextAuditNumber uses the same call but raises results below 1 to 1,
		' which is not done here.
		If obj.AuditNumber = 0 Then
			obj.AuditNumber = glbConnections.Connection.GetSequence("[Transactions]", "[AuditNumber]")
		End If
			

		' The 33 column names here must appear in the same order as the 33 values appended below,
		' or values land in the wrong columns.
		Dim strSQL As String = "INSERT INTO [Transactions] ("
		strSQL += "[RowID],"
		strSQL += "[TransactionID],"
		strSQL += "[DateCreated],"
		strSQL += "[AuditNumber],"
		strSQL += "[TransactionDate],"
		strSQL += "[TransactionType],"
		strSQL += "[IsOpeningBalance],"
		strSQL += "[IsFullyEditable],"
		strSQL += "[WasAddedByAccountant],"
		strSQL += "[Reference],"
		strSQL += "[Description],"
		strSQL += "[Amount],"
		strSQL += "[TransactionIDBeingReversed],"
		strSQL += "[IsCash],"
		strSQL += "[IsCheque],"
		strSQL += "[IsCreditCard],"
		strSQL += "[IsCharge],"
		strSQL += "[NameAndAddress],"
		strSQL += "[PSAContactID],"
		strSQL += "[GSTRate],"
		strSQL += "[PSTRate],"
		strSQL += "[PSTBasis],"
		strSQL += "[PSTDetail],"
		strSQL += "[SoftwareVersionEnteredWith],"
		strSQL += "[InternalNotes],"
		strSQL += "[ExternalNotes],"
		strSQL += "[ScreenEnteredWith],"
		strSQL += "[RemittanceType],"
		strSQL += "[PrintChecked],"
		strSQL += "[HasBeenPrinted],"
		strSQL += "[Memo],"
		strSQL += "[WasAddedFromApp],"
		strSQL += "[Fitid]) VALUES ("

		' The two reference columns, TransactionIDBeingReversed and PSAContactID, are formatted
		' with DbStringFK, the same helper the filters on those columns use elsewhere in this
		' class; every other value goes through DbString or DbStringDateTime.
		strSQL += utlData.DbString(obj.RowID) & ","
		strSQL += utlData.DbString(obj.TransactionID) & ","
		strSQL += utlData.DbStringDateTime(obj.DateCreated) & ","
		strSQL += utlData.DbString(obj.AuditNumber) & ","
		strSQL += utlData.DbString(obj.TransactionDate) & ","
		strSQL += utlData.DbString(obj.TransactionType) & ","
		strSQL += utlData.DbString(obj.IsOpeningBalance) & ","
		strSQL += utlData.DbString(obj.IsFullyEditable) & ","
		strSQL += utlData.DbString(obj.WasAddedByAccountant) & ","
		strSQL += utlData.DbString(obj.Reference) & ","
		strSQL += utlData.DbString(obj.Description) & ","
		strSQL += utlData.DbString(obj.Amount) & ","
		strSQL += utlData.DbStringFK(obj.TransactionIDBeingReversed) & ","
		strSQL += utlData.DbString(obj.IsCash) & ","
		strSQL += utlData.DbString(obj.IsCheque) & ","
		strSQL += utlData.DbString(obj.IsCreditCard) & ","
		strSQL += utlData.DbString(obj.IsCharge) & ","
		strSQL += utlData.DbString(obj.NameAndAddress) & ","
		strSQL += utlData.DbStringFK(obj.PSAContactID) & ","
		strSQL += utlData.DbString(obj.GSTRate) & ","
		strSQL += utlData.DbString(obj.PSTRate) & ","
		strSQL += utlData.DbString(obj.PSTBasis) & ","
		strSQL += utlData.DbString(obj.PSTDetail) & ","
		strSQL += utlData.DbString(obj.SoftwareVersionEnteredWith) & ","
		strSQL += utlData.DbString(obj.InternalNotes) & ","
		strSQL += utlData.DbString(obj.ExternalNotes) & ","
		strSQL += utlData.DbString(obj.ScreenEnteredWith) & ","
		strSQL += utlData.DbString(obj.RemittanceType) & ","
		strSQL += utlData.DbString(obj.PrintChecked) & ","
		strSQL += utlData.DbString(obj.HasBeenPrinted) & ","
		strSQL += utlData.DbString(obj.Memo) & ","
		strSQL += utlData.DbString(obj.WasAddedFromApp) & ","
		strSQL += utlData.DbString(obj.Fitid) & ");"

		' The sync log and balance cache calls follow Execute and run whatever row count it
		' returns; an exception thrown by Execute skips both.
		Dim intRows = glbConnections.Connection.Execute(strSQL)
		mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.Transactions, obj.RowID)

		prvGXBalances.CacheEvent(obj)
		Return intRows

	End Function
    ''' <summary>
    ''' Writes every column except RowID and TransactionID, finding the row by TransactionID through
    ''' GetPkWhereClause, so neither key can be changed through this method. CacheEventPre runs
    ''' before the row is written and CacheEvent after it; keep that order when adding steps.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXTransactions) As Integer
		prvGXBalances.CacheEventPre(obj)

		Dim strSQL As String = "UPDATE [Transactions] SET "
		strSQL += "[DateCreated] = " & utlData.DbStringDateTime(obj.DateCreated) & ","
		strSQL += "[AuditNumber] = " & utlData.DbString(obj.AuditNumber) & ","
		strSQL += "[TransactionDate] = " & utlData.DbString(obj.TransactionDate) & ","
		strSQL += "[TransactionType] = " & utlData.DbString(obj.TransactionType) & ","
		strSQL += "[IsOpeningBalance] = " & utlData.DbString(obj.IsOpeningBalance) & ","
		strSQL += "[IsFullyEditable] = " & utlData.DbString(obj.IsFullyEditable) & ","
		strSQL += "[WasAddedByAccountant] = " & utlData.DbString(obj.WasAddedByAccountant) & ","
		strSQL += "[Reference] = " & utlData.DbString(obj.Reference) & ","
		strSQL += "[Description] = " & utlData.DbString(obj.Description) & ","
		strSQL += "[Amount] = " & utlData.DbString(obj.Amount) & ","
		strSQL += "[TransactionIDBeingReversed] = " & utlData.DbStringFK(obj.TransactionIDBeingReversed) & ","
		strSQL += "[IsCash] = " & utlData.DbString(obj.IsCash) & ","
		strSQL += "[IsCheque] = " & utlData.DbString(obj.IsCheque) & ","
		strSQL += "[IsCreditCard] = " & utlData.DbString(obj.IsCreditCard) & ","
		strSQL += "[IsCharge] = " & utlData.DbString(obj.IsCharge) & ","
		strSQL += "[NameAndAddress] = " & utlData.DbString(obj.NameAndAddress) & ","
		strSQL += "[PSAContactID] = " & utlData.DbStringFK(obj.PSAContactID) & ","
		strSQL += "[GSTRate] = " & utlData.DbString(obj.GSTRate) & ","
		strSQL += "[PSTRate] = " & utlData.DbString(obj.PSTRate) & ","
		strSQL += "[PSTBasis] = " & utlData.DbString(obj.PSTBasis) & ","
		strSQL += "[PSTDetail] = " & utlData.DbString(obj.PSTDetail) & ","
		strSQL += "[SoftwareVersionEnteredWith] = " & utlData.DbString(obj.SoftwareVersionEnteredWith) & ","
		strSQL += "[InternalNotes] = " & utlData.DbString(obj.InternalNotes) & ","
		strSQL += "[ExternalNotes] = " & utlData.DbString(obj.ExternalNotes) & ","
		strSQL += "[ScreenEnteredWith] = " & utlData.DbString(obj.ScreenEnteredWith) & ","
		strSQL += "[RemittanceType] = " & utlData.DbString(obj.RemittanceType) & ","
		strSQL += "[PrintChecked] = " & utlData.DbString(obj.PrintChecked) & ","
		strSQL += "[HasBeenPrinted] = " & utlData.DbString(obj.HasBeenPrinted) & ","
		strSQL += "[Memo] = " & utlData.DbString(obj.Memo) & ","
		strSQL += "[WasAddedFromApp] = " & utlData.DbString(obj.WasAddedFromApp) & ","
		' The last assignment carries no trailing comma because the WHERE clause follows directly,
		' and GetPkWhereClause supplies its own leading space.
		strSQL += "[Fitid] = " & utlData.DbString(obj.Fitid)
		strSQL += GetPkWhereClause(obj)
		Update = glbConnections.Connection.Execute(strSQL)
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.Transactions, obj.RowID)

		prvGXBalances.CacheEvent(obj)

	End Function

	''' <summary>
	''' Builds the full select, then replaces the leading "SELECT " (7 characters) with "SELECT
	''' TOP(n) "; for intRows 50 the result starts "SELECT TOP(50) [RowID], ..." with WHERE and
	''' ORDER BY unchanged. This depends on the other overload starting with exactly "SELECT ".
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String

		Dim strSQL As String = GetSelectString(strWhere, strOrderBy)

		strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7) ' remove the "SELECT "

		Return strSQL

	End Function

	''' <summary>
	''' The column order here sets the ordinals MapToObject reads, so a new column must be added at
	''' the same position in both places. An empty or Nothing strWhere or strOrderBy adds no clause,
	''' since Len returns 0 for both.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String

		Dim strSQL As String = "SELECT "

		strSQL += "[RowID], [TransactionID], [DateCreated], [AuditNumber], [TransactionDate], [TransactionType], [IsOpeningBalance], [IsFullyEditable], [WasAddedByAccountant], [Reference], [Description], [Amount], [TransactionIDBeingReversed], [IsCash], [IsCheque], [IsCreditCard], [IsCharge], [NameAndAddress], [PSAContactID], [GSTRate], [PSTRate], [PSTBasis], [PSTDetail], [SoftwareVersionEnteredWith], [InternalNotes], [ExternalNotes], [ScreenEnteredWith], [RemittanceType], [PrintChecked], [HasBeenPrinted], [Memo], [WasAddedFromApp], [Fitid] "
		strSQL += "FROM [Transactions]"

		' strWhere and strOrderBy are inserted as raw SQL text, so callers format any values with
		' the utlData helpers before passing them in.
		If Len(strWhere) > 0 Then strSQL += " WHERE " & strWhere
		If Len(strOrderBy) > 0 Then strSQL += " ORDER BY " & strOrderBy

		Return strSQL

	End Function
	''' <summary>
	''' True when one or more rows match, whereas ExistsByAuditNumber and ExistsByRowID require
	''' exactly one match and return False if two rows share the value.
	''' </summary>
	Public Shared Function Exists(strTransactionID As String) As Boolean

		Dim strKey As String = String.Empty

		strKey = "[TransactionID] = " & utlData.DbString(strTransactionID)

		Exists = Count(strKey) > 0

	End Function
	Public Shared Function ExistsByAuditNumber(intAuditNumber As Integer) As Boolean

		' The count must equal exactly 1, so both zero matches and duplicate audit numbers give
		' False.
		ExistsByAuditNumber = glbConnections.Connection.Count("[Transactions]", "[AuditNumber] = " & utlData.DbStringFK(intAuditNumber)) = 1

	End Function
	Public Shared Function ExistsByRowID(strRowID As String) As Boolean

		ExistsByRowID = glbConnections.Connection.Count("[Transactions]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1

	End Function
	''' <summary>
	''' An empty strWhere counts every row, which is how CountAll works.
	''' </summary>
	Public Shared Function Count(strWhere As String) As Integer

		Count = glbConnections.Connection.Count("[Transactions]", strWhere)

	End Function
    ''' <summary>
    ''' The row key used for updates is TransactionID, not RowID; DeleteByKey builds the same
    ''' condition on its own, so a key change must be made in both.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXTransactions) As String

        GetPkWhereClause = " WHERE " &
          "[TransactionID] = " & utlData.DbString(obj.TransactionID)

    End Function
    '****************************************************************
    '**********  SELECT functions
    '****************************************************************
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader

        ' The returned reader stays open; the caller must close it, as the list and lookup methods
        ' below do after their Read loops.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

    End Function
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function
    ''' <summary>
    ''' Loads the whole result into a DataSet, so there is no reader for the caller to close.
    ''' </summary>
    Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet

        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function
	''' <summary>
	''' Reads the current row by ordinal position, matching GetSelectString's column order; it does
	''' not advance the reader, which the caller's Read loop does.
	''' </summary>
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXTransactions

		Dim obj As New clsGXTransactions
		With rdr
			' Each index is the column's zero-based position in the select list, for example
			' Amount is the twelfth column and so is read at 11.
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
			.MapValue(obj.Memo, 30)
			.MapValue(obj.WasAddedFromApp, 31)
			.MapValue(obj.Fitid, 32)
		End With

		Return obj

	End Function
	''' <summary>
	''' Keys come from GetListKey, and Hashtable.Add throws ArgumentException on a duplicate key;
	''' the Finally block still closes the reader in that case.
	''' </summary>
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable

		Dim tblHashTable As New Hashtable
		Dim rdr As clsDbReader
		Dim obj As clsGXTransactions

		rdr = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read
				obj = MapToObject(rdr)
				tblHashTable.Add(obj.GetListKey, obj)
			Loop
		Finally
			rdr.Close()
		End Try

		Return tblHashTable

	End Function

	''' <summary>
	''' Constructs a List of the matching data objects
	''' </summary>
	''' <param name="strWhere">The selection filter</param>
	''' <param name="strOrderBy">The sort order</param>
	''' <returns>A List of the objects that match the specified criteria</returns>
	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList

		Dim tblArrayList As New ArrayList
		Dim rdr As clsDbReader
		Dim obj As clsGXTransactions
        ' Rows are added in reader order, so strOrderBy alone decides the order of the returned
        ' list.
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            tblArrayList.Add(obj)
        Loop
        rdr.Close()

        Return tblArrayList

    End Function

    ''' <summary>
    ''' Most lookups below are built on this method; it returns an empty list, not Nothing, when no
    ''' row matches.
    ''' </summary>
    Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXTransactions)

        Dim lst As New List(Of clsGXTransactions)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            lst.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return lst

    End Function

    ''' <summary>
    ''' intRows caps the row count through TOP, so with a descending AuditNumber order it returns
    ''' the newest entries.
    ''' </summary>
    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXTransactions)

        Dim lst As New List(Of clsGXTransactions)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            lst.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return lst

    End Function

    ''' <summary>
    ''' Passing empty strings means no filter and no ordering, so every row is returned in whatever
    ''' order the database produces.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXTransactions)

        Return GetList("", "")

    End Function

    ''' <summary>
    ''' Dictionary.Add throws ArgumentException if two rows give the same GetListKey; the Finally
    ''' block closes the reader either way.
    ''' </summary>
    Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXTransactions)

        Dim dic As New Dictionary(Of String, clsGXTransactions)
        Dim rdr As clsDbReader
        Dim obj As clsGXTransactions

        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read
                obj = MapToObject(rdr)
                dic.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try

		Return dic

	End Function
	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXTransactions)

		Return GetDictionary("", "")

	End Function
	Public Shared Function CountAll() As Integer

		Return Count("")

	End Function
	Public Shared Function GetByKey(strTransactionID As String) As clsGXTransactions

		Dim obj As clsGXTransactions = Nothing
		Dim strKey As String = String.Empty
		Dim rdr As clsDbReader

		' An empty ID returns Nothing without querying; otherwise the loop keeps the last matching
		' row, and Nothing is returned if none matched.
		If strTransactionID = String.Empty Then
			Return Nothing
		End If

		strKey = "[TransactionID] = " & utlData.DbString(strTransactionID)

		rdr = GetDataReader(strKey, "")
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()

		Return obj

	End Function
	Public Shared Function GetByAuditNumber(intAuditNumber As Integer) As clsGXTransactions

		Dim obj As clsGXTransactions = Nothing
		Dim strKey As String = String.Empty
		Dim rdr As clsDbReader

		' Unlike GetByKey there is no early return, so an audit number of 0 is still queried; if
		' several rows share the number the last one read is returned.
		rdr = GetDataReader("[AuditNumber] = " & utlData.DbString(intAuditNumber), "")
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()

		Return obj

	End Function
	Public Shared Function GetByRowID(strRowID As String) As clsGXTransactions

		Dim obj As clsGXTransactions = Nothing
		Dim strKey As String = String.Empty
		Dim rdr As clsDbReader

		' An empty RowID is still sent to the database, and the last matching row read wins.
		rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
		Do While rdr.Read
			obj = MapToObject(rdr)
		Loop
		rdr.Close()

		Return obj

	End Function
	'****************************************************************
	'**********  DELETE functions
	'****************************************************************
	Private Shared Function DeleteByKey(strTransactionID As String) As Integer

		Dim strSQL As String = "DELETE FROM [Transactions] WHERE "

		strSQL += "[TransactionID] = " & utlData.DbString(strTransactionID)

		DeleteByKey = glbConnections.Connection.Execute(strSQL)

	End Function
	Public Shared Function Delete(ByRef obj As clsGXTransactions) As Integer

		' The row is removed by TransactionID but logged under obj.RowID, so obj must carry both
		' values as stored, as objects from MapToObject do.
		Delete = DeleteByKey(obj.TransactionID)

        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.Transactions, obj.RowID)

        prvGXBalances.CacheEvent(obj)

    End Function
	''' <summary>
	''' Loads the matching rows first and deletes them one at a time so that each gets its own sync
	''' log entry and balance event; the result is the sum of the per-row counts, and 0 when nothing
	''' matches. An empty strWhere deletes every row, which is how DeleteAll works.
	''' </summary>
	Public Shared Function DeleteWhere(strWhere As String) As Integer
		Dim intRows As Integer

		For Each obj In GetList(strWhere, "")
			intRows += Delete(obj)
		Next

		Return intRows

	End Function
	Public Shared Function DeleteAll() As Integer

		DeleteAll = DeleteWhere("")

	End Function
	''' <summary>
	''' Counts the rows that point at the given transaction through TransactionIDBeingReversed, that
	''' is, the rows reversing it.
	''' </summary>
	Public Shared Function CountByTransactionIDBeingReversed(strTransactionIDBeingReversed As String) As Integer

		Return glbConnections.Connection.Count("[Transactions]", "[TransactionIDBeingReversed] = " & utlData.DbStringFK(strTransactionIDBeingReversed))

	End Function
	Public Shared Function GetListByTransactionIDBeingReversed(strTransactionIDBeingReversed As String) As List(Of clsGXTransactions)

		GetListByTransactionIDBeingReversed = GetList("[TransactionIDBeingReversed] = " & utlData.DbStringFK(strTransactionIDBeingReversed), "")

	End Function
	Public Shared Function GetDictionaryByTransactionIDBeingReversed(strTransactionIDBeingReversed As String) As Dictionary(Of String, clsGXTransactions)

		GetDictionaryByTransactionIDBeingReversed = GetDictionary("[TransactionIDBeingReversed] = " & utlData.DbStringFK(strTransactionIDBeingReversed), "")

	End Function
	''' <summary>
	''' Removes the rows that reverse the given transaction, each through Delete so each is logged
	''' and cached.
	''' </summary>
	Public Shared Function DeleteByTransactionIDBeingReversed(strTransactionIDBeingReversed As String) As Integer

		Return DeleteWhere("[TransactionIDBeingReversed] = " & utlData.DbStringFK(strTransactionIDBeingReversed))

	End Function
	Public Shared Function CountByPSAContactID(strPSAContactID As String) As Integer

		Return glbConnections.Connection.Count("[Transactions]", "[PSAContactID] = " & utlData.DbStringFK(strPSAContactID))

	End Function
	Public Shared Function GetListByPSAContactID(strPSAContactID As String) As List(Of clsGXTransactions)

		GetListByPSAContactID = GetList("[PSAContactID] = " & utlData.DbStringFK(strPSAContactID), "")

	End Function
	Public Shared Function GetDictionaryByPSAContactID(strPSAContactID As String) As Dictionary(Of String, clsGXTransactions)

		GetDictionaryByPSAContactID = GetDictionary("[PSAContactID] = " & utlData.DbStringFK(strPSAContactID), "")

	End Function
	''' <summary>
	''' Deletes every transaction tied to the contact, one row at a time through DeleteWhere.
	''' </summary>
	Public Shared Function DeleteByPSAContactID(strPSAContactID As String) As Integer

		Return DeleteWhere("[PSAContactID] = " & utlData.DbStringFK(strPSAContactID))

	End Function
	'****************************************************************
	'**********  COUNTING functions
	'****************************************************************
	Public Shared Function CountEnteredThisVersion() As Integer

		' The version compared against is a literal in this call, so rows entered with any other
		' SoftwareVersionEnteredWith value are not counted.
		Return glbConnections.Connection.Count("[Transactions]", "[SoftwareVersionEnteredWith] = " & utlData.DbString(202603))

	End Function
	Public Shared Function GetMaxAuditNumber(strScreenEnteredWith As String) As Integer

		Dim strSQL As String

		Try

			' The maximum is taken only among rows entered with the given screen, not across the
			' whole table.
			strSQL = "SELECT Max(AuditNumber) FROM Transactions WHERE [ScreenEnteredWith] = " & utlData.DbString(strScreenEnteredWith)
			GetMaxAuditNumber = glbConnections.Connection.GetItemInteger(strSQL)

		Catch ex As System.Exception
			' The exception is reported to the user through glbError and not rethrown, so the
			' caller receives 0 instead of an error.
			glbError.SetError(ex, -1, "", "", "")
			glbError.ShowError()
			GetMaxAuditNumber = 0
		End Try

	End Function

	''' <summary>
	''' Returns the most recent Transactions
	''' </summary>
	''' <param name="intRows">The number of Transactions to return</param>
	''' <param name="blnShowReversed">True to include reversed Transactions, False to exclude them</param>
	''' <returns>A List of the recent Transactions</returns>
	Public Shared Function GetListRecent(intRows As Integer, blnShowReversed As Boolean) As List(Of clsGXTransactions)

		' "Recent" means highest AuditNumber, that is, order of entry rather than TransactionDate;
		' with blnShowReversed False the mcstrExcludeReversals filter is applied before TOP, so
		' the count excludes reversing rows.
		If blnShowReversed = False Then
			GetListRecent = GetTopList(mcstrExcludeReversals, "[AuditNumber] DESC", intRows)
		Else
			GetListRecent = GetTopList("", "[AuditNumber] DESC", intRows)
		End If

	End Function

	''' <summary>
	''' Returns a List of Transactions within the specified date range
	''' </summary>
	''' <param name="dtmMinDate">The earliest date to return</param>
	''' <param name="dtmMaxDate">The latest date to return</param>
	''' <returns>A List of clsGXTransactions</returns>
	Public Shared Function GetByDate(dtmMinDate As Date, dtmMaxDate As Date) As List(Of clsGXTransactions)

		Dim strWhere As String = String.Empty

		' Both date bounds are inclusive, and each is formatted with DbString.
		strWhere = "[TransactionDate] >= " & utlData.DbString(dtmMinDate) & " AND [TransactionDate] <= " & utlData.DbString(dtmMaxDate)

		' The reversal filter here follows the user's ShowReversed preference, unlike
		' GetListRecent, which takes it as an argument.
		If mgrGXPreferences.Settings.ShowReversed = False Then
			strWhere += " AND [TransactionIDBeingReversed] IS NULL"
		End If

		' Results are sorted by AuditNumber ascending, the order of entry, not by TransactionDate.
		Return GetList(strWhere, "[AuditNumber]")

	End Function

	''' <summary>
	''' Returns a List of Transactions of the specified type that are within the specified date range
	''' </summary>
	''' <param name="strTransactionType">Transaction Type</param>
	''' <param name="dtmMinDate">The earliest date to return</param>
	''' <param name="dtmMaxDate">The latest date to return</param>
	''' <returns>A List of clsGXTransactions</returns>
	Public Shared Function GetByTransactionTypeAndDate(strTransactionType As String, dtmMinDate As Date, dtmMaxDate As Date) As List(Of clsGXTransactions)

		Dim strWhere As String = String.Empty

		strWhere = "[TransactionDate] >= " & utlData.DbString(dtmMinDate) & " AND [TransactionDate] <= " & utlData.DbString(dtmMaxDate)
		' The type filter is added to the same inclusive date range used by GetByDate.
		strWhere += " AND [TransactionType] = " & utlData.DbString(strTransactionType)

		If mgrGXPreferences.Settings.ShowReversed = False Then
			strWhere += " AND [TransactionIDBeingReversed] IS NULL"
		End If

		Return GetList(strWhere, "[AuditNumber]")

	End Function

	''' <summary>
	''' Returns a List of Transactions entered using a specified screen that are within the specified date range
	''' </summary>
	''' <param name="strScreen">Screen identifier</param>
	''' <param name="dtmMinDate">The earliest date to return</param>
	''' <param name="dtmMaxDate">The latest date to return</param>
	''' <returns>A List of clsGXTransactions</returns>
	Public Shared Function GetByScreenAndDate(strScreen As String, dtmMinDate As Date, dtmMaxDate As Date) As List(Of clsGXTransactions)

		Dim strWhere As String = String.Empty

		strWhere = "[TransactionDate] >= " & utlData.DbString(dtmMinDate) & " AND [TransactionDate] <= " & utlData.DbString(dtmMaxDate)
		' Restricts the date range to rows whose ScreenEnteredWith equals strScreen.
		strWhere += " AND [ScreenEnteredWith] = " & utlData.DbString(strScreen)

		If mgrGXPreferences.Settings.ShowReversed = False Then
			strWhere += " AND [TransactionIDBeingReversed] IS NULL"
		End If

		Return GetList(strWhere, "[AuditNumber]")

	End Function

	''' <summary>
	''' Returns a List of Transactions within the specified audit number range
	''' </summary>
	''' <param name="intAuditNumberMin">The minimum Audit Number to return</param>
	''' <param name="intAuditNumberMax">The maximum Audit Number to return</param>
	''' <returns>A List of clsGXTransactions</returns>
	Public Shared Function GetByAuditNumberRange(intAuditNumberMin As Integer, intAuditNumberMax As Integer) As List(Of clsGXTransactions)

		Dim strWhere As String = String.Empty

		' Both bounds are inclusive, so a minimum greater than the maximum returns an empty list.
		strWhere = "[AuditNumber] >= " & utlData.DbString(intAuditNumberMin) & " AND [AuditNumber] <= " & utlData.DbString(intAuditNumberMax)

		If mgrGXPreferences.Settings.ShowReversed = False Then
			strWhere += " AND [TransactionIDBeingReversed] IS NULL"
		End If

		Return GetList(strWhere, "[AuditNumber]")

	End Function

	''' <summary>
	''' Returns the next available Audit Number
	''' </summary>
	''' <returns>The next available Audit Number</returns>
	Public Shared Function GetNextAuditNumber() As Integer

		' Math.Max raises any sequence result below 1 to 1, so 0 becomes 1 while 57 stays 57;
		' Insert calls GetSequence only when obj.AuditNumber is 0, so a number from here placed on
		' obj is the one stored.
		Return Math.Max(glbConnections.Connection.GetSequence("[Transactions]", "[AuditNumber]"), 1)

	End Function

	''' <summary>
	''' Finds the Date of the most recent Transaction
	''' </summary>
	''' <returns>Date of the most recent Transaction</returns>
	Public Shared Function GetLastEnteredDate() As Date

		Dim lstTransactions As List(Of clsGXTransactions)

		' Takes the row with the highest AuditNumber, reversing rows included, and returns its
		' TransactionDate, which need not be the latest date in the table.
		lstTransactions = GetListRecent(1, True)

		If lstTransactions.Count > 0 Then
			Return lstTransactions(0).TransactionDate
		Else
			' With no rows at all the empty-date constant is returned, which callers can compare
			' against glbConstants.cndtEmptyDate.
			Return glbConstants.cndtEmptyDate
		End If

	End Function

	''' <summary>
	''' Returns a collection of unique descriptions for the specified transaction type as a ListItem set
	''' </summary>
	''' <param name="strTransactionType">Transaction Type (ListItem)</param>
	Public Shared Function GetUniqueDescriptionsAsListItems(strTransactionType As String) As ArrayList

		' Reversing rows are always left out here, whatever the ShowReversed preference says;
		' GetUniqueAsArrayList removes duplicate descriptions.
		Dim strWhere As String = "[TransactionIDBeingReversed] IS NULL AND [TransactionType] = " & utlData.DbString(strTransactionType)

		Return glbConnections.Connection.GetUniqueAsArrayList("[Transactions]", "[Description]", strWhere)

	End Function

	''' <summary>
	''' Joins TransactionDetails to itself: Charge rows belong to the given transaction and have
	''' detail type X or G, and Payment rows point at that transaction through
	''' TransactionIDBeingPaidOff and must not themselves reverse a detail. True when at least one
	''' such pair exists.
	''' </summary>
	Public Shared Function HasPayments(strTransactionID As String) As Boolean

		Dim strSelect As String = String.Empty

		strSelect = "SELECT Count(Charge.TransactionID) "
		strSelect += "FROM TransactionDetails AS Payment  "
		strSelect += "INNER JOIN TransactionDetails AS Charge "
		strSelect += "ON Payment.TransactionIDBeingPaidOff = Charge.TransactionID  "
		strSelect += "WHERE Charge.TransactionID = " & utlData.DbString(strTransactionID) & " AND "
		strSelect += "Charge.TransactionDetailType IN (" & utlData.DbString("X") & "," & utlData.DbString("G") & ") AND "
		strSelect += "Payment.TransactionDetailIDBeingReversed IS NULL"

		Return glbConnections.Connection.GetItemInteger(strSelect) > 0

	End Function

    ''' <summary>
    ''' Renames every transaction with description strFrom, validating each against an empty detail
    ''' list before updating it. At the first failed validation it returns False, leaving the rows
    ''' already processed updated and the remaining ones unchanged.
    ''' </summary>
    Public Shared Function UpdateDescriptions(strFrom As String, strTo As String) As Boolean

        For Each obj As clsGXTransactions In GetArrayList("[Description] = " & utlData.DbString(strFrom), "")
            obj.Description = strTo
            If Not obj.IsValidForUpdate(New List(Of clsGXTransactionDetails), True) Then
                Return False
            End If
            Update(obj)
        Next

        Return True

    End Function

    ''' <summary>
    ''' Counts rows that use the reference; passing the transaction being edited as
    ''' strTransactionIDToExclude keeps it from counting itself, so if A and B share a reference,
    ''' excluding A gives 1. An empty exclusion counts every match.
    ''' </summary>
    Public Shared Function CountByReference(strReference As String, strTransactionIDToExclude As String) As Integer

        Dim strWhere As String = "[Reference] = " & utlData.DbString(strReference)
        If strTransactionIDToExclude <> String.Empty Then
            strWhere += " AND [TransactionID] <> " & utlData.DbString(strTransactionIDToExclude)
        End If
        Return Count(strWhere)

    End Function

    Public Shared Function GetChequeTransactions(dtmMinDate As Date, dtmMaxDate As Date, blnShowPrinted As Boolean) As List(Of clsGXTransactions)

		Dim strWhere As String = String.Empty

		strWhere = "[TransactionDate] >= " & utlData.DbString(dtmMinDate) & " AND [TransactionDate] <= " & utlData.DbString(dtmMaxDate)
		strWhere += " AND [Amount] >= 0 "
		' The parentheses make this OR sit inside one condition, so the date range and Amount >= 0
		' apply to both branches: rows of type W or B only when PrintChecked is 1, and rows of
		' type E whatever PrintChecked holds.
		strWhere += " AND ( ( [PrintChecked] = 1 AND [TransactionType] IN (" & utlData.DbString("W") & "," & utlData.DbString("B") & ") )"
		strWhere += " OR [TransactionType] = " & utlData.DbString("E") & " )"

		' Unless blnShowPrinted is True, rows already marked HasBeenPrinted are left out.
		If blnShowPrinted = False Then
			strWhere += " AND [HasBeenPrinted] = " & utlData.DbString(False)
		End If

		' Reversing rows are always excluded here, regardless of the ShowReversed preference, and
		' the list is sorted by TransactionDate.
		strWhere += " AND [TransactionIDBeingReversed] IS NULL"

		Return GetList(strWhere, "[TransactionDate]")

    End Function

    ''' <summary>
    ''' Returns the transactions that were generated when invoicing was performed. 
    ''' They can always be detected by their screen entered with.
    ''' If entering these transactions in the GL, we only show the first one and 
    ''' hide the one that moves AR into Prepaid (this way if enter the interest income, it will
    ''' not show up in GL).
    ''' </summary>
    Public Shared Function GetInvoiceTransactions(dtmMinDate As Date, dtmMaxDate As Date, blnShowPrinted As Boolean) As List(Of clsGXTransactions)

		Dim strWhere As String = String.Empty

		' Selection is by the fixed ScreenEnteredWith value PS within an inclusive date range,
		' with the same printed and reversal filters as GetChequeTransactions.
		strWhere = "[TransactionDate] >= " & utlData.DbString(dtmMinDate) & " AND [TransactionDate] <= " & utlData.DbString(dtmMaxDate)
		strWhere += " AND [ScreenEnteredWith] = " & utlData.DbString("PS")

		If blnShowPrinted = False Then
			strWhere += " AND [HasBeenPrinted] = " & utlData.DbString(False)
		End If

		strWhere += " AND [TransactionIDBeingReversed] IS NULL"

		Return GetList(strWhere, "[TransactionDate]")

    End Function

    ''' <summary>
    ''' Returns type D rows dated within the fiscal year, both ends inclusive; no reversal filter
    ''' and no ordering are applied, so reversing rows are included and row order is left to the
    ''' database.
    ''' </summary>
    Public Shared Function GetDeposits(objFiscalYear As clsGXFiscalYears) As List(Of clsGXTransactions)

        Dim strWhere As String = "TransactionType = 'D' "
        strWhere += " And (TransactionDate >= " & utlData.DbString(objFiscalYear.FiscalYearBegin) & " And TransactionDate <= " & utlData.DbString(objFiscalYear.FiscalYearEnd) & " )"

        Return GetList(strWhere, "")

    End Function

    ''' <summary>
    ''' Finds the AuditNumber of the original transaction when passed an ID for a Detail that has been reversed
    ''' </summary>
    ''' <param name="strTransactionDetailID">TransactionDetailID of the reversed transaction or the reversing transaction</param>
    ''' <returns>The AuditNumber of the original transaction, or 0 if not found</returns>
    Public Shared Function GetReversedOriginalAuditByDetailID(strTransactionDetailID As String) As Integer

        Dim strSelect As String = String.Empty

        ' Gathers the transactions owning the given detail or any detail that reverses it and
        ' takes the smallest audit number among them, which is the original only when it was
        ' entered before its reversal.
        strSelect = "SELECT Min(AuditNumber) "
        strSelect += "FROM Transactions, TransactionDetails "
        strSelect += "WHERE Transactions.TransactionID = TransactionDetails.TransactionID "
        strSelect += "AND (TransactionDetails.TransactionDetailID = " & utlData.DbString(strTransactionDetailID) & " OR "
        strSelect += "     TransactionDetails.TransactionDetailIDBeingReversed = " & utlData.DbString(strTransactionDetailID) & ") "

        Return glbConnections.Connection.GetItemInteger(strSelect)

    End Function

    ''' <summary>
    ''' Finds the AuditNumber of the original transaction when passed an ID for a transaction that has been reversed
    ''' </summary>
    ''' <param name="strTransactionID">TransactionID of the reversed or reversing transaction</param>
    ''' <returns>The AuditNumber of the original transaction, or 0 if not found</returns>
    Public Shared Function GetReversedOriginalAuditByTransactionID(strTransactionID As String) As Integer

        Dim strSelect As String = String.Empty

        ' Matches the transaction itself and any row reversing it, taking the smallest audit
        ' number among them.
        strSelect = "SELECT Min(AuditNumber) "
        strSelect += "FROM Transactions "
        strSelect += "WHERE Transactions.TransactionID = " & utlData.DbString(strTransactionID) & " OR "
        strSelect += "      Transactions.TransactionIDBeingReversed = " & utlData.DbString(strTransactionID)

        Return glbConnections.Connection.GetItemInteger(strSelect)

    End Function

    Public Shared Function HealthCheckDoubleReversals() As Boolean

        Dim strSelect As String = String.Empty

        strSelect = "SELECT MAX(d.dupcount) "
        strSelect += "FROM "
        strSelect += "    (SELECT DISTINCT COUNT([TransactionIDBeingReversed]) as dupcount "
        strSelect += "     FROM [Transactions] "
        strSelect += "     GROUP BY [TransactionIDBeingReversed]) AS d "

        ' COUNT of a column skips NULLs, so the group of rows that reverse nothing counts 0. The
        ' check returns False when the largest group holds 2 or more rows pointing at the
        ' same transaction. Any other maximum, including 0 on an empty table, returns True.
        If glbConnections.Connection.GetItemInteger(strSelect) >= 2 Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Reversing rows are ignored; with no ORDER BY, if several remaining rows share the Fitid the
    ''' first one returned by the database is used, and Nothing is returned when none match.
    ''' </summary>
    Public Shared Function GetByFitid(strFitid As String) As clsGXTransactions

        Dim lstTransactions As List(Of clsGXTransactions)

        lstTransactions = GetList("[TransactionIDBeingReversed] IS NULL AND [Fitid] = " & utlData.DbString(strFitid), "")

        If lstTransactions.Count = 0 Then
            Return Nothing
        Else
            Return lstTransactions(0)
        End If

    End Function

    ''' <summary>
    ''' Gets the last 20 references for the given transaction type.
    ''' </summary>
    Public Shared Function GetLast20References(strTransactionType As String) As List(Of String)

        Dim objTransaction As clsGXTransactions
        Dim lstStrings As New List(Of String)

        ' Scans at most the 50 newest non-reversing rows of the type, newest first, collecting
        ' non-empty references not yet seen; List.Contains compares with case, so "abc" and "ABC"
        ' are both kept.
        For Each objTransaction In GetTopList("[TransactionIDBeingReversed] IS NULL AND [TransactionType] = " & utlData.DbString(strTransactionType), "[AuditNumber] DESC", 50)

            If objTransaction.Reference <> String.Empty AndAlso lstStrings.Contains(objTransaction.Reference) = False Then
                lstStrings.Add(objTransaction.Reference)
                ' Stops once 20 distinct references are found; if the 50 rows hold only 3 distinct
                ' references, 3 are returned.
                If lstStrings.Count = 20 Then
                    Exit For
                End If
            End If

        Next objTransaction

        GetLast20References = lstStrings

    End Function


End Class
