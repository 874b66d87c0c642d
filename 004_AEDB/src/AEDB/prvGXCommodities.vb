Option Explicit On
Option Strict On


Namespace AEDB
Friend Class prvGXCommodities

	'** FUNCTIONS:
	'Insert				- Tries to insert a single instance								out: integer		-- 02/18/2013
	'Update				- Updates a single instance of a Commodity by object			out: integer		-- 02/18/2013

	'** SUBS:
	'GetSelectString	- builds selective select string for output						out: string			-- 02/18/2013
	'GetSelectString	- build simple select string for output							out: string	

	'** FUNCTIONS (BOOL):
	'Exists				- Returns if an instance of Commodity exists by Key parameters	out: boolean		-- 02/18/2013
	'GetPkWhereClause	- Builds by the Primary Key where statement						out: string			-- 02/18/2013

	'** FUNCTIONS (INTEGER):
	'Count				- Returns number of records based on where condition			out: integer		-- 02/18/2013

	'** FUNCTIONS: (OBJECT)
	'MapToObject		- Maps database fields to object parameters						out: object			-- 02/18/2013
	'QuickInsert		- Quickly inserts new object based on selected parameters		out: object, null	-- 02/18/2013

	'** FUNCTIONS (DATAREADER):
	'GetDataReader		- Returns instance of datareader based on where statement		out: datareader		-- 02/18/2013
	'GetDataReader		- Returns instance of datareader based on where statement		out: datareader		-- 02/18/2013

	'** FUNCTIONS (DATASET)
	'GetDataSet			- Returns instance of dataset based on where statement			out: dataset		-- 02/18/2013

	'** FUNCTIONS: (ARRAYLIST/HASHTABLE)
	'GetHashTable		- Builds a hashtable based on parameters						out: hashtable		-- 02/18/2013
	'GetArrayList		- Builds an arraylist based on parameters						out: arraylist		-- 02/18/2013

	'** FUNCTIONS: (LIST/DICTIONARY)
	'GetList			- Builds a list based on parameters								out: Generic.List					-- 02/18/2013
	'GetTopList		- Builds a list based on parameters. Returns limited rows		out: Generic.List					-- 02/18/2013
	'GetListAll		- Builds a list of all instances								out: Generic.List					-- 02/18/2013
	'GetDictionary		- Builds a dictionary from a where condition					out: Generic.Dictionary				-- 02/18/2013
	'GetDictionaryAll	- Builds a dictionary from all records							out: Generic.Dictionary				-- 02/18/2013

	'** FUNCTIONS (CUST):
	'CountAll			- Returns number of total records								out: integer						-- 02/18/2013
	'GetByKey			- Builds an instance of the object based on the Key				out: object							-- 02/18/2013
	'GetByDescription	- Builds an instance of the object based on the Description		out: object							-- 02/18/2013
	'GetByRowID		- Builds an instance of the object based on the RowID			out: object							-- 02/18/2013

	'** SUBS:
	'DeleteByKey		- Deletes a Commodity based on its primary key					out: integer		-- 02/18/2013

	'** SUBS (TYPE SAFE):
	'Delete				- Deletes a single instance based on the object					out: integer		-- 02/18/2013
	'DeleteWhere		- Deletes a list of CommodityID in the where statement			out: integer		-- 02/18/2013
	'DeleteAll			- Deletes ALL objects in database								out: integer		-- 02/18/2013

	'** CUSTOM FUNCTIONS *****************************************************************
	'GetUniqueQuantityLabelsAsListItems	- Returns a generic.list(of agxListItemString)		-- 01/11/2013
	'UpdateUniqueQuantityLabel			- Updates a quantity label from - to		-- 01/11/2013

	'GetListActive					- Returns only active commodities	-- 09/03/2013
	'GetUniqueCropYearsAsListItems	- Returns crop years				-- 02/18/2013


#Region "Functions"
	Public Shared Function Insert(ByRef obj As clsGXCommodities) As Integer

		Dim strSql As String

		' Empty IDs get a new GUID before the SQL is built, so the caller's object holds the
		' stored IDs afterwards.
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
		If obj.CommodityID = String.Empty Then obj.CommodityID = glbConnections.Connection.GetGuid

		strSql = "INSERT INTO [Commodities] ("
		strSql = strSql & "[RowID],"
		strSql = strSql & "[CommodityID],"
		strSql = strSql & "[Description],"
		strSql = strSql & "[QuantityLabel],"
		strSql = strSql & "[IsActive]) VALUES ("
		strSql = strSql & DbString(obj.RowID) & ","
		strSql = strSql & DbString(obj.CommodityID) & ","
		strSql = strSql & DbString(obj.Description) & ","
		strSql = strSql & DbString(obj.QuantityLabel) & ","
		strSql = strSql & DbString(obj.IsActive) & ");"

		' QuickInsert counts any result above zero as a successful insert.
		Insert = glbConnections.Connection.Execute(strSql)

	End Function

	Public Shared Function Update(ByRef obj As clsGXCommodities) As Integer

		Dim strSql As String

		' Only Description, QuantityLabel and IsActive change. RowID and CommodityID stay as they
		' are, and the row is found by CommodityID alone.
		strSql = "UPDATE [Commodities] SET "
		strSql = strSql & "[Description] = " & DbString(obj.Description) & ","
		strSql = strSql & "[QuantityLabel] = " & DbString(obj.QuantityLabel) & ","
		strSql = strSql & "[IsActive] = " & DbString(obj.IsActive)
		strSql = strSql & GetPkWhereClause(obj)

		Update = glbConnections.Connection.Execute(strSql)

	End Function

#End Region

#Region "Sub Functions"

	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String

		Dim strSql As String = GetSelectString(strWhere, strOrderBy)
		' Cutting the first 7 characters removes the leading "SELECT " of the base query so TOP
		' can go in its place. With intRows 5 this gives "SELECT TOP(5) [RowID], ..."; it only
		' works while the base query starts with exactly "SELECT ".
		strSql = "SELECT TOP(" & DbString(intRows) & ") " & strSql.Substring(7)
		Return strSql
	End Function

	''' <summary>
	''' strWhere and strOrderBy go into the SQL as written, so callers must quote values with
	''' DbString. An empty string leaves out that clause, and then every row is returned.
	''' </summary>
	Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String

		Dim strSql As String = "SELECT "

		' MapToObject reads these columns by position, so their order must stay as it is.
		strSql = strSql & "[RowID], [CommodityID], [Description], [QuantityLabel], [IsActive] "
		strSql = strSql & "FROM [Commodities]"

		If Len(strWhere) > 0 Then strSql = strSql & " WHERE " & strWhere

		If Len(strOrderBy) > 0 Then strSql = strSql & " ORDER BY " & strOrderBy

		Return strSql

	End Function
#End Region

#Region "Boolean Functions"
	Public Shared Function Exists(strCommodityID As String) As Boolean

		Dim strWhere As String = String.Empty

		strWhere = "[CommodityID] = " & DbString(strCommodityID)
		Return Count(strWhere) > 0

	End Function

#End Region

#Region "Integer functions"
	Public Shared Function Count(strWhere As String) As Integer
		Return glbConnections.Connection.Count("[Commodities]", strWhere)
	End Function

#End Region

#Region "Get Where clauses"
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXCommodities) As String
		Dim strSql As String = " WHERE "

		strSql = strSql & "[CommodityID] = " & DbString(obj.CommodityID)

		Return strSql

	End Function

#End Region

#Region "Datareader"
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader

		GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

	End Function
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader

		GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

	End Function
#End Region

#Region "Dataset"
	Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet

		GetDataSet = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

	End Function

#End Region

#Region "MapToObject"
	''' <summary>
	''' The ordinals 0 to 4 follow the column order written in GetSelectString. Reordering or adding
	''' a column there means changing these indexes too.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCommodities
		Dim obj As New clsGXCommodities

		With obj
			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.CommodityID, 1)
			rdr.MapValue(.Description, 2)
			rdr.MapValue(.QuantityLabel, 3)
			rdr.MapValue(.IsActive, 4)
		End With

		Return obj

	End Function
#End Region

#Region "QuickInsert"
	Public Shared Function QuickInsert(ByRef obj As clsGXCommodities) As clsGXCommodities
		' Returns Nothing without touching the database when the object fails validation.
		If Not obj.IsValidForInsertUpdateGen Then Return Nothing

		If Insert(obj) > 0 Then Return obj

		Return Nothing

	End Function

#End Region

#Region "Get Dictionaries, Lists, Collections"

#Region "Hash"
	Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable

		Dim hsh As New Hashtable
		Dim obj As clsGXCommodities
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

		While rdr.Read
			obj = MapToObject(rdr)
			' Hashtable.Add throws on a duplicate key, so every row must give a distinct
			' GetListKey.
			hsh.Add(obj.GetListKey, obj)
		End While
		rdr.Close()

		GetHashTable = hsh

	End Function

#End Region

#Region "ArrayList"
	Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
		Dim arl As New ArrayList
		Dim obj As clsGXCommodities
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

		While rdr.Read
			obj = MapToObject(rdr)
			arl.Add(obj)
		End While
		rdr.Close()

		GetArrayList = arl

	End Function
#End Region

#Region "List"
	Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXCommodities)
		Dim lst As New List(Of clsGXCommodities)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

		While rdr.Read
			lst.Add(MapToObject(rdr))
		End While
		rdr.Close()

		Return lst

	End Function
	Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXCommodities)
		Dim lst As New List(Of clsGXCommodities)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

		While rdr.Read
			lst.Add(MapToObject(rdr))
		End While
		rdr.Close()

		Return lst

	End Function
	Public Shared Function GetListAll() As List(Of clsGXCommodities)
		Return GetList("", "[Description]")
	End Function


#End Region

#Region "Dictionary"
	Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXCommodities)

		Dim dct As New Dictionary(Of String, clsGXCommodities)
		Dim obj As clsGXCommodities
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

		While rdr.Read
			obj = MapToObject(rdr)
			' Dictionary.Add throws on a duplicate key, so every row must give a distinct
			' GetListKey.
			dct.Add(obj.GetListKey, obj)
		End While
		rdr.Close()

		Return dct

	End Function

	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXCommodities)
		Return GetDictionary("", "[Description]")
	End Function

#End Region

#End Region

#Region "Get by custom identifier"
	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function

	Public Shared Function GetByKey(strCommodityID As String) As clsGXCommodities
		Dim obj As clsGXCommodities = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		' An empty ID returns Nothing without running a query.
		If (strCommodityID = String.Empty) Then Return Nothing

		strWhere = "[CommodityID] = " & DbString(strCommodityID)
		rdr = GetDataReader(strWhere, "")
		' If more than one row matches, the last row read is the one returned. If no row matches,
		' the result is Nothing.
		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj

	End Function

	Public Shared Function GetByDescription(strDescription As String) As clsGXCommodities
		Dim obj As clsGXCommodities = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		strWhere = "[Description] = " & DbString(strDescription)
		rdr = GetDataReader(strWhere, "")
		' Description is not the key, so several rows can match. The last one read wins.
		While rdr.Read
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj

	End Function
	Public Shared Function GetByRowID(strRowID As String) As clsGXCommodities
		Dim obj As clsGXCommodities = Nothing
		Dim rdr As clsDbReader
		Dim strWhere As String = String.Empty

		strWhere = "[RowID] = " & DbString(strRowID)
		rdr = GetDataReader(strWhere, "")
		While rdr.Read
			' Returns Nothing when no row has this RowID.
			obj = MapToObject(rdr)
		End While
		rdr.Close()

		Return obj

	End Function

#End Region

#Region "Delete"
	Private Shared Function DeleteByKey(strCommodityID As String) As Integer

		Dim strSql As String

		strSql = "DELETE FROM [Commodities] WHERE "
		strSql = strSql & "[CommodityID] = " & DbString(strCommodityID)

		DeleteByKey = glbConnections.Connection.Execute(strSql)

	End Function

#Region "Type-Safe"
	Public Shared Function Delete(ByRef obj As clsGXCommodities) As Integer

		Delete = DeleteByKey(obj.CommodityID)

	End Function
	''' <summary>
	''' Loads the matching rows first, then deletes each one by CommodityID and sums the counts.
	''' </summary>
	Public Shared Function DeleteWhere(strWhere As String) As Integer
		Dim obj As clsGXCommodities

		For Each obj In GetList(strWhere, "")
			DeleteWhere += Delete(obj)
		Next

	End Function
	Public Shared Function DeleteAll() As Integer
		' An empty condition matches every row, so this removes all commodities one at a time.
		Return DeleteWhere("")
	End Function
#End Region

#End Region

#Region "Custom Functions"

#Region "Unique Fields"
	''' <summary>
	''' Returns a generic.list(of agxListItemString) of unique QuantityLabel 01/11/2013
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Function GetUniqueQuantityLabelsAsListItems() As List(Of agxListItemString)

		Return glbConnections.Connection.GetUniqueAsListItems("[Commodities]", "[QuantityLabel]")

	End Function

	''' <summary>
	''' Updates the commodity records by quantity label from - to.  Returns true if successful 01/11/2013
	''' </summary>
	''' <param name="strFrom"></param>
	''' <param name="strTo"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Function UpdateUniqueQuantityLabel(strFrom As String, strTo As String) As Boolean

		Dim lst As List(Of clsGXCommodities)
		Dim lobj As clsGXCommodities

		lst = GetList("[QuantityLabel] = " & DbString(strFrom), "")
		For Each lobj In lst
			lobj.QuantityLabel = strTo
			If Not lobj.IsValidForInsertUpdateGen() Then Return False
			If (Update(lobj) = 0) Then Return False
		Next

		Return True

	End Function


#End Region

#Region "Merge"
	''' <summary>
	''' Moves transaction commodities first, then benchmarking settings, from the old ID to the new
	''' one. The old commodity row itself is never deleted here.
	''' </summary>
	Public Shared Function Merge(strCommodityIDOld As String, strCommodityIDNew As String) As Boolean

		Dim colCommodities As List(Of clsGXTransactionCommodities)
		Dim lcom As clsGXTransactionCommodities
		Dim cBenchmarking As List(Of clsGXBenchmarkingSettings)
		Dim cBens As clsGXBenchmarkingSettings

		colCommodities = prvGXTransactionCommodities.GetListByCommodityID(strCommodityIDOld)
		For Each lcom In colCommodities
			lcom.CommodityID = strCommodityIDNew
			' Returning False on the first invalid record leaves the records already moved on the
			' new ID. Returns True when nothing is linked to the old ID.
			If Not lcom.IsValidForInsertUpdateGen Then Return False
			prvGXTransactionCommodities.Update(lcom)
		Next

		cBenchmarking = prvGXBenchmarkingSettings.GetListByCostOfProductionCommodityID(strCommodityIDOld)
		For Each cBens In cBenchmarking
			cBens.CostOfProductionCommodityID = strCommodityIDNew
			If Not cBens.IsValidForInsertUpdateGen Then Return False
			prvGXBenchmarkingSettings.Update(cBens)
		Next

		Return True

	End Function
#End Region

	Public Shared Function GetCountByDescription(strDescription As String) As Integer
		Return Count("[Description] = " & DbString(strDescription))
	End Function
	''' <summary>
	''' Counts commodities with this description, leaving out the one whose ID is strCommodityID.
	''' </summary>
	Public Shared Function GetCountByDescriptionExcludeID(strDescription As String, strCommodityID As String) As Integer
		Dim strWhere As String = "[Description] = " & DbString(strDescription) & " AND "
		strWhere = strWhere & "[CommodityID] <> " & DbString(strCommodityID)
		Return Count(strWhere)
	End Function

	''' <summary>
	''' Returns all active commodities
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared Function GetListActive() As List(Of clsGXCommodities)
		Return GetList("[IsActive] = " & DbString(True), "[Description]")
	End Function

	Public Shared Function GetUniqueCropYearsAsListItems() As List(Of agxListItemInteger)
		' Crop years are read from TransactionCommodities, not from Commodities.
		Return glbConnections.Connection.GetUniqueAsListItemsInteger("[TransactionCommodities]", "[CropYear]")
	End Function
#End Region


End Class
End Namespace
