' Stores and loads rows of the MandatoryAccountSettings table by building SQL text and handing it
' to glbConnections.Connection. Insert and Update turn a clsGXMandatoryAccountSettings into a
' statement. The select builders feed GetDataReader and GetDataSet, and GetList and GetTopList
' walk a reader through MapToObject, whose column positions must follow the column order of the
' select text. GetRecord keeps the first row it loads in a shared field so later calls skip the
' database; Update and ResetRecord clear that field and SetRecord replaces it. The foreign-key
' helpers at the end count or list the rows whose named account column matches a given ID.
Option Explicit On

Friend Class prvGXMandatoryAccountSettings

	''' <summary>
	''' Cache used by GetRecord, shared by every caller in the process; Nothing means "not loaded
	''' yet", so the next GetRecord queries the table. Update clears it after writing, but Insert
	''' leaves it alone.
	''' </summary>
	Private Shared mobjMandatoryAccountSettings As clsGXMandatoryAccountSettings = Nothing

	'==========================================================================================
	'= Insert method
	'==========================================================================================
	Public Shared Function Insert(ByRef obj As clsGXMandatoryAccountSettings) As Integer

		Dim strSql As String
		Dim intResult As Integer

		' VB string comparison with = treats Nothing as equal to String.Empty, so a key that is
		' Nothing also gets a fresh GUID here; the new keys are set on the passed object, so the
		' caller can read them after Insert returns.
		If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If

		If obj.MandatoryAccountSettingID = String.Empty Then
			obj.MandatoryAccountSettingID = glbConnections.Connection.GetGuid()
		End If

		' The column list and the VALUES list below are matched by position, so a column added or
		' moved here must be added or moved at the same place in both lists.
		strSql = "INSERT INTO [MandatoryAccountSettings] ("
		strSql = strSql & "[RowID],"
		strSql = strSql & "[MandatoryAccountSettingID],"
		strSql = strSql & "[RetainedEarningsAccountID],"
		strSql = strSql & "[CurrentEarningsAccountID],"
		strSql = strSql & "[CapitalGainsAccountID],"
		strSql = strSql & "[CapitalLossAccountID],"
		strSql = strSql & "[GSTReceivedAccountID],"
		strSql = strSql & "[GSTPaidAccountID],"
		strSql = strSql & "[PSTReceivedAccountID],"
		strSql = strSql & "[PSTPaidAccountID],"
		strSql = strSql & "[AccountsReceivableAccountID],"
		strSql = strSql & "[AccountsPayableAccountID],"
		strSql = strSql & "[DepreciationExpenseAccountID]) VALUES ("
		' The two key columns go through DbString, while the eleven account columns go through
		' DbStringFK, the same helper the foreign-key lookups at the end of the class use for
		' those columns.
		strSql = strSql & utlData.DbString(obj.RowID) & ","
		strSql = strSql & utlData.DbString(obj.MandatoryAccountSettingID) & ","
		strSql = strSql & utlData.DbStringFK(obj.RetainedEarningsAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.CurrentEarningsAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.CapitalGainsAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.CapitalLossAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.GSTReceivedAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.GSTPaidAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.PSTReceivedAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.PSTPaidAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.AccountsReceivableAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.AccountsPayableAccountID) & ","
		strSql = strSql & utlData.DbStringFK(obj.DepreciationExpenseAccountID) & ");"

		' The result is whatever Execute returns, passed on unchanged; a new row is not put into
		' the shared cache, so GetRecord may still return an older cached object.
		intResult = glbConnections.Connection.Execute(strSql)

		Return intResult

	End Function

	'==========================================================================================
	'= Update method
	'==========================================================================================
	Public Shared Function Update(ByRef obj As clsGXMandatoryAccountSettings) As Integer

		Dim intResult As Integer
		Dim strSql As String

		' RowID and MandatoryAccountSettingID are not in the SET list, so Update cannot change
		' either key; the row is found only by MandatoryAccountSettingID through GetPkWhereClause.
		strSql = "UPDATE [MandatoryAccountSettings] SET "

		strSql = strSql & "[RetainedEarningsAccountID] = " & utlData.DbStringFK(obj.RetainedEarningsAccountID) & ","

		strSql = strSql & "[CurrentEarningsAccountID] = " & utlData.DbStringFK(obj.CurrentEarningsAccountID) & ","

		strSql = strSql & "[CapitalGainsAccountID] = " & utlData.DbStringFK(obj.CapitalGainsAccountID) & ","

		strSql = strSql & "[CapitalLossAccountID] = " & utlData.DbStringFK(obj.CapitalLossAccountID) & ","

		strSql = strSql & "[GSTReceivedAccountID] = " & utlData.DbStringFK(obj.GSTReceivedAccountID) & ","

		strSql = strSql & "[GSTPaidAccountID] = " & utlData.DbStringFK(obj.GSTPaidAccountID) & ","

		strSql = strSql & "[PSTReceivedAccountID] = " & utlData.DbStringFK(obj.PSTReceivedAccountID) & ","

		strSql = strSql & "[PSTPaidAccountID] = " & utlData.DbStringFK(obj.PSTPaidAccountID) & ","

		strSql = strSql & "[AccountsReceivableAccountID] = " & utlData.DbStringFK(obj.AccountsReceivableAccountID) & ","

		strSql = strSql & "[AccountsPayableAccountID] = " & utlData.DbStringFK(obj.AccountsPayableAccountID) & ","

		' The last assignment has no trailing comma because the WHERE clause from GetPkWhereClause
		' is appended directly after it and brings its own leading space.
		strSql = strSql & "[DepreciationExpenseAccountID] = " & utlData.DbStringFK(obj.DepreciationExpenseAccountID)

		strSql = strSql & GetPkWhereClause(obj)

		intResult = glbConnections.Connection.Execute(strSql)

		' Clearing the cache after the write makes the next GetRecord reread the table instead of
		' returning an object that no longer matches the row; if Execute throws, this line is not
		' reached.
		ResetRecord()

		Return intResult

	End Function

	'==========================================================================================
	'= GetSelectString method
	'==========================================================================================
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

		Dim strSQL As String
		Dim intPos As Integer

		' Builds the full unlimited select first, then rewrites only its opening keyword.
		strSQL = GetSelectString(strWhere, strOrderBy)

		' 7 is the length of "SELECT " (six letters plus the space) that the two-argument overload
		' always starts with; for intRows 5, "SELECT [RowID], ... FROM [MandatoryAccountSettings]"
		' becomes "SELECT TOP(" plus the DbString form of 5 plus ") [RowID], ... FROM
		' [MandatoryAccountSettings]", so changing that prefix breaks this offset.
		intPos = 7
		strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(intPos)

		Return strSQL

	End Function

	'==========================================================================================
	'= GetSelectString method
	'==========================================================================================
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

		Dim strSQL As String

		strSQL = "SELECT "

		' The order of this column list fixes the ordinals 0 to 12 that MapToObject reads, so any
		' change here must be mirrored there.
		strSQL = strSQL & "[RowID], [MandatoryAccountSettingID], [RetainedEarningsAccountID], [CurrentEarningsAccountID], [CapitalGainsAccountID], [CapitalLossAccountID], [GSTReceivedAccountID], [GSTPaidAccountID], [PSTReceivedAccountID], [PSTPaidAccountID], [AccountsReceivableAccountID], [AccountsPayableAccountID], [DepreciationExpenseAccountID] "

		strSQL = strSQL & "FROM [MandatoryAccountSettings]"

		' Len of Nothing is 0 in VB, so both an empty string and Nothing leave out the clause;
		' strWhere and strOrderBy are inserted as raw SQL text without quoting.
		If Len(strWhere) > 0 Then
			strSQL = strSQL & " WHERE " & strWhere
		End If

		If Len(strOrderBy) > 0 Then
			strSQL = strSQL & " ORDER BY " & strOrderBy
		End If

		Return strSQL

	End Function

	'==========================================================================================
	Public Shared Function Exists(ByVal strMandatoryAccountSettingID As String) As Boolean

		Dim strWhere As String = String.Empty

		' Any count of one or more gives True, so duplicate IDs still count as existing.
		strWhere = "[MandatoryAccountSettingID] = " & utlData.DbString(strMandatoryAccountSettingID)
		Return Count(strWhere) > 0

	End Function

	'==========================================================================================
	Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

		' Unlike Exists, this needs exactly one match and quotes the value with DbStringFK, so two
		' rows sharing a RowID give False.
		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1

	End Function

	'==========================================================================================
	Public Shared Function Count(ByVal strWhere As String) As Integer

		' strWhere is passed through as raw SQL; an empty string asks Connection.Count for the
		' whole table under whatever rule that method applies.
		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", strWhere)

	End Function

	'==========================================================================================
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXMandatoryAccountSettings) As String

		' The leading space matters because Update appends this straight after the last SET value.
		Return " WHERE " & "[MandatoryAccountSettingID] = " & utlData.DbString(obj.MandatoryAccountSettingID)

	End Function

	'==========================================================================================
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

		Dim strSQL As String

		' Returns an open reader; the caller has to call Read before mapping and Close when done,
		' as GetList and GetTopList do.
		strSQL = GetSelectString(strWhere, strOrderBy)
		Return glbConnections.Connection.GetDataReader(strSQL)

	End Function

	'==========================================================================================
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

		Dim strSQL As String

		' The row limit comes from the three-argument GetSelectString, which puts TOP right after
		' SELECT.
		strSQL = GetSelectString(strWhere, strOrderBy, intRows)
		Return glbConnections.Connection.GetDataReader(strSQL)

	End Function

	'==========================================================================================
	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

		Dim strSQL As String

		strSQL = GetSelectString(strWhere, strOrderBy)
		' Same select text as GetDataReader, but the rows come back as a DataSet rather than as a
		' reader.
		Return glbConnections.Connection.GetDataset(strSQL)

	End Function

	'==========================================================================================
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXMandatoryAccountSettings

		' Maps the reader's current row, so the caller must already have advanced it with Read;
		' the ordinals 0 to 12 rely on the column order written in GetSelectString.
		Dim obj As New clsGXMandatoryAccountSettings

		rdr.MapValue(obj.RowID, 0)
		rdr.MapValue(obj.MandatoryAccountSettingID, 1)
		rdr.MapValue(obj.RetainedEarningsAccountID, 2)
		rdr.MapValue(obj.CurrentEarningsAccountID, 3)
		rdr.MapValue(obj.CapitalGainsAccountID, 4)
		rdr.MapValue(obj.CapitalLossAccountID, 5)
		rdr.MapValue(obj.GSTReceivedAccountID, 6)
		rdr.MapValue(obj.GSTPaidAccountID, 7)
		rdr.MapValue(obj.PSTReceivedAccountID, 8)
		rdr.MapValue(obj.PSTPaidAccountID, 9)
		rdr.MapValue(obj.AccountsReceivableAccountID, 10)
		rdr.MapValue(obj.AccountsPayableAccountID, 11)
		rdr.MapValue(obj.DepreciationExpenseAccountID, 12)

		Return obj

	End Function

	'==========================================================================================
	Public Shared Function GetRecordNoCache() As clsGXMandatoryAccountSettings

		Dim objMandatoryAccountSettings As clsGXMandatoryAccountSettings
		Dim lstMandatoryAccountSettings As List(Of clsGXMandatoryAccountSettings)

		' Loads every row, bypasses and never touches the shared cache, and returns the first row,
		' or Nothing when the table is empty; with no ORDER BY, which row counts as first is up to
		' the database.
		lstMandatoryAccountSettings = GetListAll()
		If lstMandatoryAccountSettings.Count > 0 Then
			objMandatoryAccountSettings = lstMandatoryAccountSettings(0)
		Else
			objMandatoryAccountSettings = Nothing
		End If

		Return objMandatoryAccountSettings

	End Function

	'==========================================================================================
	Public Shared Function GetRecord() As clsGXMandatoryAccountSettings

		Dim lstMandatoryAccountSettings As List(Of clsGXMandatoryAccountSettings)

		' A cache hit returns the same object instance each time, so changes a caller makes to it
		' are seen by every later caller until the cache is cleared.
		If mobjMandatoryAccountSettings IsNot Nothing Then
			Return mobjMandatoryAccountSettings
		Else
			' On a miss all rows are loaded and the first is cached; an empty table returns
			' Nothing and leaves the cache empty, so each later call queries again.
			lstMandatoryAccountSettings = GetListAll()
			If lstMandatoryAccountSettings.Count > 0 Then
				mobjMandatoryAccountSettings = lstMandatoryAccountSettings(0)
				Return lstMandatoryAccountSettings(0)
			Else
				Return Nothing
			End If
		End If

	End Function

	'==========================================================================================
	Public Shared Sub SetRecord(ByVal obj As clsGXMandatoryAccountSettings)

		' Only replaces the cached object and writes nothing to the database; passing Nothing has
		' the same effect as ResetRecord.
		mobjMandatoryAccountSettings = obj

	End Sub

	'==========================================================================================
	Public Shared Function ResetRecord() As Boolean

		' Always returns True, so the result carries no information about whether anything was
		' cached.
		mobjMandatoryAccountSettings = Nothing
		Return True

	End Function

	'==========================================================================================
	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXMandatoryAccountSettings)

		Dim lst As List(Of clsGXMandatoryAccountSettings)
		Dim rdr As clsDbReader
		Dim obj As clsGXMandatoryAccountSettings

		lst = New List(Of clsGXMandatoryAccountSettings)
		' Each row read becomes a new object, so an empty result gives an empty list, not Nothing;
		' if mapping throws, Close below is not reached.
		rdr = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			obj = MapToObject(rdr)
			lst.Add(obj)
		Loop
		rdr.Close()
		Return lst

	End Function

	'==========================================================================================
	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXMandatoryAccountSettings)

		Dim lst As List(Of clsGXMandatoryAccountSettings)
		Dim rdr As clsDbReader
		Dim obj As clsGXMandatoryAccountSettings

		lst = New List(Of clsGXMandatoryAccountSettings)
		' Same loop as GetList, but the reader comes from the TOP-limited select, so at most
		' intRows rows are read.
		rdr = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read()
			obj = MapToObject(rdr)
			lst.Add(obj)
		Loop
		rdr.Close()
		Return lst

	End Function

	'==========================================================================================
	Public Shared Function GetListAll() As List(Of clsGXMandatoryAccountSettings)

		' Empty filter and order strings mean no WHERE and no ORDER BY, so every row is returned
		' in whatever order the database gives.
		Return GetList("", "")

	End Function

	'==========================================================================================
	'= Foreign Key Functions
	'==========================================================================================

	'==========================================================================================
	Public Shared Function CountByRetainedEarningsAccountID(ByVal strRetainedEarningsAccountID As String) As Integer

		' Each foreign-key pair below follows one pattern: the Count version asks Connection.Count
		' how many rows point at the given account ID, and the GetListBy version returns those
		' rows, unordered, through GetList; both quote the ID with DbStringFK.
		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[RetainedEarningsAccountID] = " & utlData.DbStringFK(strRetainedEarningsAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByRetainedEarningsAccountID(ByVal strRetainedEarningsAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		Return GetList("[RetainedEarningsAccountID] = " & utlData.DbStringFK(strRetainedEarningsAccountID), "")
	End Function

	'==========================================================================================
	Public Shared Function CountByCurrentEarningsAccountID(ByVal strCurrentEarningsAccountID As String) As Integer

		' Counts rows whose CurrentEarningsAccountID matches, for example to see whether that
		' account is still referenced here.
		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[CurrentEarningsAccountID] = " & utlData.DbStringFK(strCurrentEarningsAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByCurrentEarningsAccountID(ByVal strCurrentEarningsAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		Return GetList("[CurrentEarningsAccountID] = " & utlData.DbStringFK(strCurrentEarningsAccountID), "")
	End Function

	'==========================================================================================
	Public Shared Function CountByCapitalGainsAccountID(ByVal strCapitalGainsAccountID As String) As Integer

		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[CapitalGainsAccountID] = " & utlData.DbStringFK(strCapitalGainsAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByCapitalGainsAccountID(ByVal strCapitalGainsAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		Return GetList("[CapitalGainsAccountID] = " & utlData.DbStringFK(strCapitalGainsAccountID), "")
	End Function

	'==========================================================================================
	Public Shared Function CountByCapitalLossAccountID(ByVal strCapitalLossAccountID As String) As Integer

		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[CapitalLossAccountID] = " & utlData.DbStringFK(strCapitalLossAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByCapitalLossAccountID(ByVal strCapitalLossAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		Return GetList("[CapitalLossAccountID] = " & utlData.DbStringFK(strCapitalLossAccountID), "")
	End Function

	'==========================================================================================
	Public Shared Function CountByGSTReceivedAccountID(ByVal strGSTReceivedAccountID As String) As Integer

		' Same count pattern, applied to the GSTReceivedAccountID column.
		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[GSTReceivedAccountID] = " & utlData.DbStringFK(strGSTReceivedAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByGSTReceivedAccountID(ByVal strGSTReceivedAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		Return GetList("[GSTReceivedAccountID] = " & utlData.DbStringFK(strGSTReceivedAccountID), "")
	End Function

	'==========================================================================================
	Public Shared Function CountByGSTPaidAccountID(ByVal strGSTPaidAccountID As String) As Integer

		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[GSTPaidAccountID] = " & utlData.DbStringFK(strGSTPaidAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByGSTPaidAccountID(ByVal strGSTPaidAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		Return GetList("[GSTPaidAccountID] = " & utlData.DbStringFK(strGSTPaidAccountID), "")
	End Function

	'==========================================================================================
	Public Shared Function CountByPSTReceivedAccountID(ByVal strPSTReceivedAccountID As String) As Integer

		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[PSTReceivedAccountID] = " & utlData.DbStringFK(strPSTReceivedAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByPSTReceivedAccountID(ByVal strPSTReceivedAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		Return GetList("[PSTReceivedAccountID] = " & utlData.DbStringFK(strPSTReceivedAccountID), "")
	End Function

	'==========================================================================================
	Public Shared Function CountByPSTPaidAccountID(ByVal strPSTPaidAccountID As String) As Integer

		' Same count pattern, applied to the PSTPaidAccountID column.
		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[PSTPaidAccountID] = " & utlData.DbStringFK(strPSTPaidAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByPSTPaidAccountID(ByVal strPSTPaidAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		Return GetList("[PSTPaidAccountID] = " & utlData.DbStringFK(strPSTPaidAccountID), "")
	End Function

	'==========================================================================================
	Public Shared Function CountByAccountsReceivableAccountID(ByVal strAccountsReceivableAccountID As String) As Integer

		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[AccountsReceivableAccountID] = " & utlData.DbStringFK(strAccountsReceivableAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByAccountsReceivableAccountID(ByVal strAccountsReceivableAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		Return GetList("[AccountsReceivableAccountID] = " & utlData.DbStringFK(strAccountsReceivableAccountID), "")
	End Function

	'==========================================================================================
	Public Shared Function CountByAccountsPayableAccountID(ByVal strAccountsPayableAccountID As String) As Integer

		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[AccountsPayableAccountID] = " & utlData.DbStringFK(strAccountsPayableAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByAccountsPayableAccountID(ByVal strAccountsPayableAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		Return GetList("[AccountsPayableAccountID] = " & utlData.DbStringFK(strAccountsPayableAccountID), "")
	End Function

	'==========================================================================================
	Public Shared Function CountByDepreciationExpenseAccountID(ByVal strDepreciationExpenseAccountID As String) As Integer

		' Same count pattern, applied to the DepreciationExpenseAccountID column.
		Return glbConnections.Connection.Count("[MandatoryAccountSettings]", "[DepreciationExpenseAccountID] = " & utlData.DbStringFK(strDepreciationExpenseAccountID))
	End Function

	'==========================================================================================
	Public Shared Function GetListByDepreciationExpenseAccountID(ByVal strDepreciationExpenseAccountID As String) As List(Of clsGXMandatoryAccountSettings)

		' Passes an empty order string, so the returned rows come in whatever order the database
		' gives.
		Return GetList("[DepreciationExpenseAccountID] = " & utlData.DbStringFK(strDepreciationExpenseAccountID), "")
	End Function

End Class
