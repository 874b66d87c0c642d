Imports System.Data.SqlClient

Namespace AEDB
	''' <summary>
	''' prvGXBenefits is an internal data access class that adds CRUD operations to the clsGXBenefits 
	''' class.  This class should only contain Create, Read, Update, Delete and Specialty Get methods.  
	''' Business methods should be placed in clsGXBenefits which inherits from this class.
	''' </summary>
	''' <remarks>In the .NET world a partial class would be more efficient, however partial classes
	''' are not available in my current development environment</remarks>
	Friend Class prvGXBenefits
		#Region "Create, Update, Exists"
		''' <summary>
		''' Inserts a Benefits row based on a clsGXBenefits object
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Public Overloads Shared Function Insert(ByRef obj As clsGXBenefits) As Integer
			Dim rowCount As Integer
			Dim strSql As String

			' RowID and BenefitID are filled only when blank. VB string equality treats Nothing as
			' equal to an empty string, so a Nothing key also gets a new GUID. The caller's object
			' keeps the generated keys, and Update and Delete later match on them.
			If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
			If obj.BenefitID = String.Empty Then obj.BenefitID = glbConnections.Connection.GetGuid

			' The column list and the VALUES list below are matched by position. A column added or
			' moved in one must be added or moved at the same place in the other.
			strSql = "INSERT INTO [Benefits] ("
			strSql &= "[RowID],"
			strSql &= "[BenefitID],"
			strSql &= "[Description],"
			strSql &= "[T4Box],"
			strSql &= "[RL1Box],"
			strSql &= "[IsTaxable],"
			strSql &= "[ExpenseAccountID],"
			strSql &= "[HSF],"
			strSql &= "[WCB],"
			strSql &= "[IsActive]) VALUES ("
			strSql &= utlData.DbString(obj.RowID) & ","
			strSql &= utlData.DbString(obj.BenefitID) & ","
			strSql &= utlData.DbString(obj.Description) & ","
			strSql &= utlData.DbString(obj.T4Box) & ","
			strSql &= utlData.DbString(obj.RL1Box) & ","
			strSql &= utlData.DbString(obj.IsTaxable) & ","
			' ExpenseAccountID is a foreign key and goes through DbStringFK rather than DbString.
			' This is the same as in Update and the ExpenseAccountID lookups.
			strSql &= utlData.DbStringFK(obj.ExpenseAccountID) & ","
			strSql &= utlData.DbString(obj.HSF) & ","
			strSql &= utlData.DbString(obj.WCB) & ","
			strSql &= utlData.DbString(obj.IsActive) & ");"

			' The result is the row count that Execute reports. QuickInsert treats anything above
			' zero as success.
			rowCount = glbConnections.Connection.Execute(strSql)

			Return rowCount
		End Function
		''' <summary>
		''' Updates a Benefits row based on a clsGXBenefits object
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Public Overloads Shared Function Update(ByRef obj As clsGXBenefits) As Integer
			Dim rowCount As Integer
			Dim strSql As String

			' RowID and BenefitID are not in the SET list, so an update never changes either key.
			' BenefitID alone picks the row.
			strSql = "UPDATE [Benefits] SET "
			strSql &= "[Description] = " & utlData.DbString(obj.Description) & ","
			strSql &= "[T4Box] = " & utlData.DbString(obj.T4Box) & ","
			strSql &= "[RL1Box] = " & utlData.DbString(obj.RL1Box) & ","
			strSql &= "[IsTaxable] = " & utlData.DbString(obj.IsTaxable) & ","
			strSql &= "[ExpenseAccountID] = " & utlData.DbStringFK(obj.ExpenseAccountID) & ","
			strSql &= "[HSF] = " & utlData.DbString(obj.HSF) & ","
			strSql &= "[WCB] = " & utlData.DbString(obj.WCB) & ","
			' The last assignment has no trailing comma because the WHERE clause is appended
			' straight after it.
			strSql &= "[IsActive] = " & utlData.DbString(obj.IsActive)

			'Add a where clause for the primary key
			strSql &= GetPkWhereClause(obj)

			rowCount = glbConnections.Connection.Execute(strSql)

			Return rowCount
		End Function
		''' <summary>
		''' Checks for the existence of a Benefits object for the corresponding row
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Public Overloads Shared Function Exists(ByVal strBenefitID As String) As Boolean
			Dim strWhere As String = String.Empty

			strWhere = "[BenefitID] = " & utlData.DbString(strBenefitID)

			Return Count(strWhere) > 0
		End Function
		#End Region
		#Region "Select Methods"
		''' <summary>
		''' Returns a complete Select query from the Benefits table with the specified Where clause and Order By
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
			Dim strSql As String

			' The two-argument overload always starts with "SELECT ", which is 7 characters.
			' Substring(7) drops exactly that prefix and puts TOP(...) in its place, keeping the
			' text from [RowID] onward unchanged. Changing that prefix breaks this.
			strSql = GetSelectString(strWhere, strOrderBy)

			'Replace the SELECT with SELECT TOP
			strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

			Return strSql
		End Function
		''' <summary>
		''' Returns a complete Select query from Benefits with the specified Where clause and Order By
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Private Overloads Shared Function GetSelectString(ByVal strWhere As String, _
					ByVal strOrderBy As String) As String
			Dim strSql As String

			'Build the select string
			strSql = "SELECT "
			' This column order fixes the ordinals used by MapToObject, from RowID at 0 to
			' IsActive at 9. Reorder both together.
			strSql &= "[RowID], "
			strSql &= "[BenefitID], "
			strSql &= "[Description], "
			strSql &= "[T4Box], "
			strSql &= "[RL1Box], "
			strSql &= "[IsTaxable], "
			strSql &= "[ExpenseAccountID], "
			strSql &= "[HSF], "
			strSql &= "[WCB], "
			strSql &= "[IsActive] "
			' Len returns 0 for both Nothing and an empty string, so either one adds no clause. An
			' empty where therefore selects every row.
			strSql &= "FROM [Benefits]"

			'Add the where clause
			If Len(strWhere) > 0 Then strSql &= " WHERE " & strWhere

			'Add the order clause
			If Len(strOrderBy) > 0 Then strSql &= " ORDER BY " & strOrderBy

			Return strSql

		End Function
		#End Region
		#Region "Read Methods"
		''' <summary>
		''' Returns the number of Benefits rows matching the Where clause
		''' </summary>
		Public Overloads Shared Function Count(ByVal strWhere As String) As Integer
			Return glbConnections.Connection.Count("[Benefits]", strWhere)
		End Function
		''' <summary>
		''' Returns a where clause for the primary key of the object
		''' </summary>
		Private Overloads Shared Function GetPkWhereClause(ByRef obj As clsGXBenefits) As String
			Dim strWhere As String

			' The leading space is needed because Update appends this directly after its last SET
			' value.
			strWhere = " WHERE "
			strWhere &= "[BenefitID] = " & utlData.DbString(obj.BenefitID)

			Return strWhere
		End Function
		''' <summary>
		''' Returns a data reader over Benefits with the specified Where clause and Order By
		''' </summary>
		Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
			Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
		End Function
		''' <summary>
		''' Returns a data reader over the top rows of Benefits with the specified Where clause and Order By
		''' </summary>
		Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
			Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
		End Function
		''' <summary>
		''' Returns a dataset from Benefits with the specified Where clause and Order By
		''' </summary>
		Public Overloads Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
			Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
		End Function
		''' <summary>
		''' Maps the current row of the reader to a clsGXBenefits object
		''' </summary>
		Protected Overloads Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBenefits
			' Ordinals follow the column order in GetSelectString. A changed column list must be
			' mirrored here.
			Dim obj As New clsGXBenefits

			rdr.MapValue(obj.RowID, 0)
			rdr.MapValue(obj.BenefitID, 1)
			rdr.MapValue(obj.Description, 2)
			rdr.MapValue(obj.T4Box, 3)
			rdr.MapValue(obj.RL1Box, 4)
			rdr.MapValue(obj.IsTaxable, 5)
			rdr.MapValue(obj.ExpenseAccountID, 6)
			rdr.MapValue(obj.HSF, 7)
			rdr.MapValue(obj.WCB, 8)
			rdr.MapValue(obj.IsActive, 9)

			Return obj
		End Function
		''' <summary>
		''' Validates and inserts a clsGXBenefits object, returning it when the insert succeeds
		''' </summary>
		Public Overloads Shared Function QuickInsert(ByRef obj As clsGXBenefits) As clsGXBenefits
			' Nothing comes back both when validation fails and when the insert reports no rows,
			' so callers cannot tell the two apart. On success the returned object carries any
			' keys Insert generated.
			If Not obj.IsValidForInsertUpdateGen Then
				Return Nothing
			Else
				If Insert(obj) > 0 Then
					Return obj
				Else
					Return Nothing
				End If
			End If
		End Function
		''' <summary>
		''' Returns a hashtable of Benefits objects keyed by their list key
		''' </summary>
		Public Overloads Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
			Dim ht As New Hashtable
			Dim obj As clsGXBenefits
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

			Do While rdr.Read
				obj = MapToObject(rdr)
				' Hashtable.Add throws ArgumentException when two rows give the same list key.
				' Duplicates therefore stop the load instead of one replacing the other.
				ht.Add(obj.GetListKey, obj)
			Loop

			rdr.Close()

			Return ht
		End Function
		''' <summary>
		''' Returns an arraylist of Benefits objects
		''' </summary>
		Public Overloads Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
			Dim al As New ArrayList
			Dim obj As clsGXBenefits
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

			Do While rdr.Read
				obj = MapToObject(rdr)
				al.Add(obj)
			Loop

			rdr.Close()

			Return al
		End Function
		''' <summary>
		''' Returns a list of Benefits objects
		''' </summary>
		Public Overloads Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXBenefits)
			Dim lst As New List(Of clsGXBenefits)
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

			Do While rdr.Read
				lst.Add(MapToObject(rdr))
			Loop

			rdr.Close()

			Return lst
		End Function
		''' <summary>
		''' Returns a list of the top Benefits objects
		''' </summary>
		Public Overloads Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXBenefits)
			Dim lst As New List(Of clsGXBenefits)
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

			Do While rdr.Read
				lst.Add(MapToObject(rdr))
			Loop

			rdr.Close()

			Return lst
		End Function
		''' <summary>
		''' Returns a list of all Benefits objects
		''' </summary>
		Public Overloads Shared Function GetListAll() As List(Of clsGXBenefits)
			' Ordered by Description so screens get the benefits alphabetically.
			Return GetList("", "[Description]")
		End Function
		''' <summary>
		''' Returns a dictionary of Benefits objects keyed by their list key
		''' </summary>
		Public Overloads Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXBenefits)
			Dim dict As New Dictionary(Of String, clsGXBenefits)
			Dim obj As clsGXBenefits
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

			Do While rdr.Read
				obj = MapToObject(rdr)
				' Same rule as GetHashTable: Dictionary.Add throws ArgumentException on a repeated
				' list key.
				dict.Add(obj.GetListKey, obj)
			Loop

			rdr.Close()

			Return dict
		End Function
		''' <summary>
		''' Returns a dictionary of all Benefits objects
		''' </summary>
		Public Overloads Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBenefits)
			Return GetDictionary("", "[Description]")
		End Function
		''' <summary>
		''' Returns the number of all Benefits rows
		''' </summary>
		Public Overloads Shared Function CountAll() As Integer
			Return Count("")
		End Function
		''' <summary>
		''' Finds a row in Benefits given its primary key
		''' </summary>
		Public Overloads Shared Function GetByKey(ByVal strBenefitID As String) As clsGXBenefits
			Dim obj As clsGXBenefits = Nothing
			Dim rdr As clsDbReader
			Dim strWhere As String = String.Empty

			' An empty or Nothing key returns Nothing without running a query.
			If strBenefitID = String.Empty Then
				Return Nothing
			Else
				strWhere = "[BenefitID] = " & utlData.DbString(strBenefitID)

				rdr = GetDataReader(strWhere, "")
				' No matching row leaves obj as Nothing. If several rows matched, the last one
				' read would be returned.
				Do While rdr.Read
					obj = MapToObject(rdr)
				Loop

				rdr.Close()

				Return obj
			End If
		End Function
		''' <summary>
		''' Finds a row in Benefits given its Description
		''' </summary>
		Public Overloads Shared Function GetByDescription(ByVal strDescription As String) As clsGXBenefits
			Dim obj As clsGXBenefits = Nothing
			Dim rdr As clsDbReader
			Dim strWhere As String = String.Empty

			' Description is not the key and no order is given. With duplicate descriptions, the
			' row returned is whichever the reader yields last. There is no empty check here, so
			' an empty description is queried as given.
			strWhere = "[Description] = " & utlData.DbString(strDescription)

			rdr = GetDataReader(strWhere, "")
			Do While rdr.Read
				obj = MapToObject(rdr)
			Loop

			rdr.Close()

			Return obj
		End Function
		''' <summary>
		''' Finds a row in Benefits given its RowID
		''' </summary>
		Public Overloads Shared Function GetByRowID(ByVal strRowID As String) As clsGXBenefits
			Dim obj As clsGXBenefits = Nothing
			Dim rdr As clsDbReader
			Dim strWhere As String = String.Empty

			strWhere = "[RowID] = " & utlData.DbString(strRowID)

			rdr = GetDataReader(strWhere, "")
			Do While rdr.Read
				obj = MapToObject(rdr)
			Loop

			rdr.Close()

			Return obj
		End Function
		#End Region
		#Region "Delete Methods"
		''' <summary>
		''' Deletes a Benefits row given its primary key
		''' </summary>
		Private Overloads Shared Function DeleteByKey(ByVal strBenefitID As String) As Integer
			Dim rowCount As Integer
			Dim strSql As String

			strSql = "DELETE FROM [Benefits] WHERE "
			strSql &= "[BenefitID] = " & utlData.DbString(strBenefitID)

			rowCount = glbConnections.Connection.Execute(strSql)

			Return rowCount
		End Function
		''' <summary>
		''' Deletes the Benefits row of a clsGXBenefits object
		''' </summary>
		Public Overloads Shared Function Delete(ByRef obj As clsGXBenefits) As Integer
			' Only BenefitID is used; RowID plays no part in the delete.
			Dim rowCount As Integer = DeleteByKey(obj.BenefitID)

			Return rowCount
		End Function
		''' <summary>
		''' Deletes all the Benefits rows matching the Where clause
		''' </summary>
		Public Overloads Shared Function DeleteWhere(ByVal strWhere As String) As Integer
			Dim rowCount As Integer
			Dim obj As clsGXBenefits

			' Matching rows are read into a list and the reader is closed before any delete runs.
			' Each row is then removed by its key in its own statement, and the return is the sum
			' of those counts.
			For Each obj In GetList(strWhere, "")
				rowCount += Delete(obj)
			Next

			Return rowCount
		End Function
		''' <summary>
		''' Deletes all the Benefits rows
		''' </summary>
		Public Overloads Shared Function DeleteAll() As Integer
			' An empty where adds no WHERE clause, so every Benefits row is deleted one by one.
			Return DeleteWhere("")
		End Function
		#End Region
		#Region "Foreign Key Methods for column ExpenseAccountID"
		''' <summary>
		''' Returns number of Benefits objects with a given ExpenseAccountID
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Public Overloads Shared Function CountByExpenseAccountID(ByVal strExpenseAccountID As String) As Integer
			Return glbConnections.Connection.Count("[Benefits]", "[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID))
		End Function
		''' <summary>
		''' Returns a list of Benefits objects with a given ExpenseAccountID
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Public Overloads Shared Function GetListByExpenseAccountID(ByVal strExpenseAccountID As String) As List(Of clsGXBenefits)
			Return GetList("[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID), "[Description]")
		End Function
		''' <summary>
		''' Returns a dictionary of Benefits objects with a given ExpenseAccountID
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Public Overloads Shared Function GetDictionaryByExpenseAccountID(ByVal strExpenseAccountID As String) As Dictionary(Of String, clsGXBenefits)
			Return GetDictionary("[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID), "")
		End Function
		''' <summary>
		''' Deletes all the Benefits with a given ExpenseAccountID
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Public Overloads Shared Function DeleteByExpenseAccountID(ByVal strExpenseAccountID As String) As Integer
			Return DeleteWhere("[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID))
		End Function
		#End Region
		#Region "ArrayList and Hashtable Methods for UI Elements"
		''' <summary>
		''' Returns a populated arraylist for user in UI elements
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Public Overloads Shared Function GetArrayListAll() As ArrayList
			Return GetArrayList("", "Description")
		End Function
		''' <summary>
		''' Returns a populated arraylist for user in UI elements
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Public Overloads Shared Function GetArrayListActive() As ArrayList
			' Only rows with IsActive true are returned. The unbracketed Description is the same
			' column as [Description] elsewhere.
			Return GetArrayList("IsActive = " & utlData.DbString(True), "Description")
		End Function
		''' <summary>
		''' Returns a populated hashtable for user in UI elements
		''' </summary>
		''' <history>
		'''		01/07/2009	Created
		''' </history>
		Public Overloads Shared Function GetHashTableAll() As Hashtable
			Return GetHashTable("", "Description")
		End Function
		#End Region

	End Class
End Namespace
