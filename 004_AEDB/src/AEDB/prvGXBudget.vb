Imports System.Data.SqlClient

Namespace AEDB
	''' <summary>
	''' prvGXBudget is an internal data access class that adds CRUD operations to the clsGXBudget 
	''' class.  This class should only contain Create, Read, Update, Delete and Specialty Get methods.  
	''' Business methods should be placed in clsGXBudget which inherits from this class.
	''' </summary>
	''' <remarks>In the .NET world a partial class would be more efficient, however partial classes
	''' are not available in my current development environment</remarks>
	Friend Class prvGXBudget
		#Region "Create, Update, Exists"
		''' <summary>
		''' Inserts a Budget row based on a clsGXBudget object
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function Insert(ByRef obj As clsGXBudget) As Integer
			Dim rowCount As Integer
			Dim strSql As String

			' RowID and BudgetID are filled only when blank, and VB treats Nothing as equal to an
			' empty string here. The generated keys stay on the caller's object for later Update
			' and Delete calls.
			If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
			If obj.BudgetID = String.Empty Then obj.BudgetID = glbConnections.Connection.GetGuid

			' The 16 columns listed here and the 16 values below are matched by position, so keep
			' both lists in the same order.
			strSql = "INSERT INTO [Budget] ("
			strSql &= "[RowID],"
			strSql &= "[BudgetID],"
			strSql &= "[FiscalYearID],"
			strSql &= "[AccountID],"
			strSql &= "[Jan],"
			strSql &= "[Feb],"
			strSql &= "[Mar],"
			strSql &= "[Apr],"
			strSql &= "[May],"
			strSql &= "[Jun],"
			strSql &= "[Jul],"
			strSql &= "[Aug],"
			strSql &= "[Sep],"
			strSql &= "[Oct],"
			strSql &= "[Nov],"
			strSql &= "[Dec]) VALUES ("
			strSql &= utlData.DbString(obj.RowID) & ","
			strSql &= utlData.DbString(obj.BudgetID) & ","
			' FiscalYearID and AccountID are foreign keys and go through DbStringFK. The month
			' values use DbString.
			strSql &= utlData.DbStringFK(obj.FiscalYearID) & ","
			strSql &= utlData.DbStringFK(obj.AccountID) & ","
			strSql &= utlData.DbString(obj.Jan) & ","
			strSql &= utlData.DbString(obj.Feb) & ","
			strSql &= utlData.DbString(obj.Mar) & ","
			strSql &= utlData.DbString(obj.Apr) & ","
			strSql &= utlData.DbString(obj.May) & ","
			strSql &= utlData.DbString(obj.Jun) & ","
			strSql &= utlData.DbString(obj.Jul) & ","
			strSql &= utlData.DbString(obj.Aug) & ","
			strSql &= utlData.DbString(obj.Sep) & ","
			strSql &= utlData.DbString(obj.Oct) & ","
			strSql &= utlData.DbString(obj.Nov) & ","
			strSql &= utlData.DbString(obj.Dec) & ");"

			' The result is the row count that Execute reports. QuickInsert treats anything above
			' zero as success.
			rowCount = glbConnections.Connection.Execute(strSql)

			Return rowCount
		End Function
		''' <summary>
		''' Updates a Budget row based on a clsGXBudget object
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function Update(ByRef obj As clsGXBudget) As Integer
			Dim rowCount As Integer
			Dim strSql As String

			' RowID and BudgetID are not in the SET list, so an update never changes either key.
			' Moving a budget to another fiscal year or account is done by changing the two
			' foreign keys.
			strSql = "UPDATE [Budget] SET "
			strSql &= "[FiscalYearID] = " & utlData.DbStringFK(obj.FiscalYearID) & ","
			strSql &= "[AccountID] = " & utlData.DbStringFK(obj.AccountID) & ","
			strSql &= "[Jan] = " & utlData.DbString(obj.Jan) & ","
			strSql &= "[Feb] = " & utlData.DbString(obj.Feb) & ","
			strSql &= "[Mar] = " & utlData.DbString(obj.Mar) & ","
			strSql &= "[Apr] = " & utlData.DbString(obj.Apr) & ","
			strSql &= "[May] = " & utlData.DbString(obj.May) & ","
			strSql &= "[Jun] = " & utlData.DbString(obj.Jun) & ","
			strSql &= "[Jul] = " & utlData.DbString(obj.Jul) & ","
			strSql &= "[Aug] = " & utlData.DbString(obj.Aug) & ","
			strSql &= "[Sep] = " & utlData.DbString(obj.Sep) & ","
			strSql &= "[Oct] = " & utlData.DbString(obj.Oct) & ","
			strSql &= "[Nov] = " & utlData.DbString(obj.Nov) & ","
			' There is no trailing comma on Dec because the WHERE clause follows directly.
			strSql &= "[Dec] = " & utlData.DbString(obj.Dec)

			'Add a where clause for the primary key
			strSql &= GetPkWhereClause(obj)

			rowCount = glbConnections.Connection.Execute(strSql)

			Return rowCount
		End Function
		''' <summary>
		''' Checks for the existence of a Budget object for the corresponding row
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function Exists(ByVal strBudgetID As String) As Boolean
			Dim strWhere As String = String.Empty

			strWhere = "[BudgetID] = " & utlData.DbString(strBudgetID)

			Return Count(strWhere) > 0
		End Function
		#End Region
		#Region "Select Methods"
		''' <summary>
		''' Returns a complete Select query from the Budget table with the specified Where clause and Order By
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
			Dim strSql As String

			' The two-argument overload always starts with "SELECT ", which is 7 characters.
			' Substring(7) removes exactly that, and TOP(...) is put before the column list.
			' Changing that prefix breaks this overload.
			strSql = GetSelectString(strWhere, strOrderBy)

			'Replace the SELECT with SELECT TOP
			strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

			Return strSql
		End Function
		''' <summary>
		''' Returns a complete Select query from Budget with the specified Where clause and Order By
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Private Overloads Shared Function GetSelectString(ByVal strWhere As String, _
					ByVal strOrderBy As String) As String
			Dim strSql As String

			'Build the select string
			strSql = "SELECT "
			' This column order fixes the ordinals in MapToObject. Reorder both together.
			strSql &= "[RowID], "
			strSql &= "[BudgetID], "
			strSql &= "[FiscalYearID], "
			strSql &= "[AccountID], "
			strSql &= "[Jan], "
			strSql &= "[Feb], "
			strSql &= "[Mar], "
			strSql &= "[Apr], "
			strSql &= "[May], "
			strSql &= "[Jun], "
			strSql &= "[Jul], "
			strSql &= "[Aug], "
			strSql &= "[Sep], "
			strSql &= "[Oct], "
			strSql &= "[Nov], "
			strSql &= "[Dec] "
			' Len returns 0 for Nothing and for an empty string, so either one adds no WHERE and
			' selects every row. The same holds for the order string.
			strSql &= "FROM [Budget]"

			'Add the where clause
			If Len(strWhere) > 0 Then strSql &= " WHERE " & strWhere

			'Add the order clause
			If Len(strOrderBy) > 0 Then strSql &= " ORDER BY " & strOrderBy

			Return strSql

		End Function
		#End Region
		#Region "Read Methods"
		''' <summary>
		''' Returns the number of Budget rows matching the Where clause
		''' </summary>
		Public Overloads Shared Function Count(ByVal strWhere As String) As Integer
			Return glbConnections.Connection.Count("[Budget]", strWhere)
		End Function
		''' <summary>
		''' Returns a where clause for the primary key of the object
		''' </summary>
		Private Overloads Shared Function GetPkWhereClause(ByRef obj As clsGXBudget) As String
			Dim strWhere As String

			' The leading space is needed because Update appends this directly after the Dec
			' assignment.
			strWhere = " WHERE "
			strWhere &= "[BudgetID] = " & utlData.DbString(obj.BudgetID)

			Return strWhere
		End Function
		''' <summary>
		''' Returns a data reader over Budget with the specified Where clause and Order By
		''' </summary>
		Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
			Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
		End Function
		''' <summary>
		''' Returns a data reader over the top rows of Budget with the specified Where clause and Order By
		''' </summary>
		Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
			Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
		End Function
		''' <summary>
		''' Returns a dataset from Budget with the specified Where clause and Order By
		''' </summary>
		Public Overloads Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
			Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
		End Function
		''' <summary>
		''' Maps the current row of the reader to a clsGXBudget object
		''' </summary>
		Protected Overloads Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBudget
			Dim obj As New clsGXBudget

			' The ordinals are RowID 0, BudgetID 1, FiscalYearID 2 and AccountID 3. The months run
			' from Jan at 4 to Dec at 15, which is 4 + 11.
			rdr.MapValue(obj.RowID, 0)
			rdr.MapValue(obj.BudgetID, 1)
			rdr.MapValue(obj.FiscalYearID, 2)
			rdr.MapValue(obj.AccountID, 3)
			rdr.MapValue(obj.Jan, 4)
			rdr.MapValue(obj.Feb, 5)
			rdr.MapValue(obj.Mar, 6)
			rdr.MapValue(obj.Apr, 7)
			rdr.MapValue(obj.May, 8)
			rdr.MapValue(obj.Jun, 9)
			rdr.MapValue(obj.Jul, 10)
			rdr.MapValue(obj.Aug, 11)
			rdr.MapValue(obj.Sep, 12)
			rdr.MapValue(obj.Oct, 13)
			rdr.MapValue(obj.Nov, 14)
			rdr.MapValue(obj.Dec, 15)

			Return obj
		End Function
		''' <summary>
		''' Validates and inserts a clsGXBudget object, returning it when the insert succeeds
		''' </summary>
		Public Overloads Shared Function QuickInsert(ByRef obj As clsGXBudget) As clsGXBudget
			' Nothing comes back both for failed validation and for an insert that reports no
			' rows. On success the object carries any generated keys.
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
		''' Returns a hashtable of Budget objects keyed by their list key
		''' </summary>
		Public Overloads Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
			Dim ht As New Hashtable
			Dim obj As clsGXBudget
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

			Try
				Do While rdr.Read
					obj = MapToObject(rdr)
					' Hashtable.Add throws ArgumentException if two rows give the same list key, so
					' duplicates stop the load.
					ht.Add(obj.GetListKey, obj)
				Loop
			Finally
				rdr.Close()
			End Try

			Return ht
		End Function
		''' <summary>
		''' Returns an arraylist of Budget objects
		''' </summary>
		Public Overloads Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
			Dim al As New ArrayList
			Dim obj As clsGXBudget
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

			Do While rdr.Read
				obj = MapToObject(rdr)
				al.Add(obj)
			Loop

			rdr.Close()

			Return al
		End Function
		''' <summary>
		''' Returns a list of Budget objects
		''' </summary>
		Public Overloads Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXBudget)
			Dim lst As New List(Of clsGXBudget)
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

			Do While rdr.Read
				lst.Add(MapToObject(rdr))
			Loop

			rdr.Close()

			Return lst
		End Function
		''' <summary>
		''' Returns a list of the top Budget objects
		''' </summary>
		Public Overloads Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXBudget)
			Dim lst As New List(Of clsGXBudget)
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

			Do While rdr.Read
				lst.Add(MapToObject(rdr))
			Loop

			rdr.Close()

			Return lst
		End Function
		''' <summary>
		''' Returns a list of all Budget objects
		''' </summary>
		Public Overloads Shared Function GetListAll() As List(Of clsGXBudget)
			' No order is given, so the row order is whatever the query returns.
			Return GetList("", "")
		End Function
		''' <summary>
		''' Returns a dictionary of Budget objects keyed by their list key
		''' </summary>
		Public Overloads Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXBudget)
			Dim dict As New Dictionary(Of String, clsGXBudget)
			Dim obj As clsGXBudget
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

			Try
				Do While rdr.Read
					obj = MapToObject(rdr)
					' Dictionary.Add throws ArgumentException on a repeated list key, as in
					' GetHashTable.
					dict.Add(obj.GetListKey, obj)
				Loop
			Finally
				rdr.Close()
			End Try

			Return dict
		End Function
		''' <summary>
		''' Returns a dictionary of all Budget objects
		''' </summary>
		Public Overloads Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBudget)
			Return GetDictionary("", "")
		End Function
		''' <summary>
		''' Returns the number of all Budget rows
		''' </summary>
		Public Overloads Shared Function CountAll() As Integer
			Return Count("")
		End Function
		''' <summary>
		''' Finds a row in Budget given its primary key
		''' </summary>
		Public Overloads Shared Function GetByKey(ByVal strBudgetID As String) As clsGXBudget
			Dim obj As clsGXBudget = Nothing
			Dim rdr As clsDbReader
			Dim strWhere As String = String.Empty

			' An empty or Nothing key returns Nothing without running a query.
			If strBudgetID = String.Empty Then
				Return Nothing
			Else
				strWhere = "[BudgetID] = " & utlData.DbString(strBudgetID)

				rdr = GetDataReader(strWhere, "")
				' No matching row leaves obj as Nothing. With several matches, the last row read
				' would be returned.
				Do While rdr.Read
					obj = MapToObject(rdr)
				Loop

				rdr.Close()

				Return obj
			End If
		End Function
		''' <summary>
		''' Finds a row in Budget given its RowID
		''' </summary>
		Public Overloads Shared Function GetByRowID(ByVal strRowID As String) As clsGXBudget
			Dim obj As clsGXBudget = Nothing
			Dim rdr As clsDbReader
			Dim strWhere As String = String.Empty

			strWhere = "[RowID] = " & utlData.DbString(strRowID)

			rdr = GetDataReader(strWhere, "")
			' RowID has no empty check, and the last row read wins if more than one matches.
			Do While rdr.Read
				obj = MapToObject(rdr)
			Loop

			rdr.Close()

			Return obj
		End Function
		#End Region
		#Region "Delete Methods"
		''' <summary>
		''' Deletes a Budget row given its primary key
		''' </summary>
		Private Overloads Shared Function DeleteByKey(ByVal strBudgetID As String) As Integer
			Dim rowCount As Integer
			Dim strSql As String

			strSql = "DELETE FROM [Budget] WHERE "
			strSql &= "[BudgetID] = " & utlData.DbString(strBudgetID)

			rowCount = glbConnections.Connection.Execute(strSql)

			Return rowCount
		End Function
		''' <summary>
		''' Deletes the Budget row of a clsGXBudget object
		''' </summary>
		Public Overloads Shared Function Delete(ByRef obj As clsGXBudget) As Integer
			' Only BudgetID is used to find the row to delete.
			Dim rowCount As Integer = DeleteByKey(obj.BudgetID)

			Return rowCount
		End Function
		''' <summary>
		''' Deletes all the Budget rows matching the Where clause
		''' </summary>
		Public Overloads Shared Function DeleteWhere(ByVal strWhere As String) As Integer
			Dim rowCount As Integer
			Dim obj As clsGXBudget

			' The matching rows are fully read and the reader closed before deleting starts. Each
			' row is deleted by key in its own statement, and the counts are summed. An empty
			' where matches every row.
			For Each obj In GetList(strWhere, "")
				rowCount += Delete(obj)
			Next

			Return rowCount
		End Function
		''' <summary>
		''' Deletes all the Budget rows
		''' </summary>
		Public Overloads Shared Function DeleteAll() As Integer
			' An empty where adds no WHERE clause, so every Budget row is deleted one at a time.
			Return DeleteWhere("")
		End Function
		#End Region
		#Region "Foreign Key Methods for column 'FiscalYearID'"
		''' <summary>
		''' Returns number of Budget objects with a given 'FiscalYearID'
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function CountByFiscalYearID(ByVal strFiscalYearID As String) As Integer
			Return glbConnections.Connection.Count("[Budget]", "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
		End Function
		''' <summary>
		''' Returns a list of Budget objects with a given 'FiscalYearID'
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function GetListByFiscalYearID(ByVal strFiscalYearID As String) As List(Of clsGXBudget)
			Return GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
		End Function
		''' <summary>
		''' Returns a dictionary of Budget objects with a given 'FiscalYearID'
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function GetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As Dictionary(Of String, clsGXBudget)
			Return GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
		End Function
		''' <summary>
		''' Deletes all the Budget with a given 'FiscalYearID'
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function DeleteByFiscalYearID(ByVal strFiscalYearID As String) As Integer
			' This goes through DeleteWhere, so the budgets of the fiscal year are listed first
			' and then deleted one by one.
			Return DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
		End Function
		#End Region
		#Region "Foreign Key Methods for column 'AccountID'"
		''' <summary>
		''' Returns number of Budget objects with a given 'AccountID'
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
			Return glbConnections.Connection.Count("[Budget]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
		End Function
		''' <summary>
		''' Returns a list of Budget objects with a given 'AccountID'
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXBudget)
			Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
		End Function
		''' <summary>
		''' Returns a dictionary of Budget objects with a given 'AccountID'
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXBudget)
			Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
		End Function
		''' <summary>
		''' Deletes all the Budget with a given 'AccountID'
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
			Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
		End Function
		#End Region
		#Region "Alternate Key Methods"
		''' <summary>
		''' Finds a row in Budget given an Alternate Key
		''' </summary>
		''' <history>
		'''		01/16/2009	Created
		''' </history>
		Public Overloads Shared Function GetByFiscalYearIDAccountID(ByVal strFiscalYearID As String, _
					ByVal strAccountID As String) As clsGXBudget
			Dim obj As clsGXBudget = Nothing
			Dim rdr As clsDbReader
			Dim strWhere As String = String.Empty

			' FiscalYearID and AccountID together form the alternate key, meaning one budget per
			' account per fiscal year. There is no empty check, so blank ids are queried as given.
			strWhere = "[FiscalYearID] = " & utlData.DbString(strFiscalYearID) & " AND "
			strWhere = strWhere & "[AccountID] = " & utlData.DbString(strAccountID)

			rdr = GetDataReader(strWhere, "")
			' No match returns Nothing. If the pair were not unique, the last row read would be
			' returned.
			Do While rdr.Read
				obj = MapToObject(rdr)
			Loop

			rdr.Close()

			Return obj

		End Function
		''' <summary>
		''' Returns a dictionary of Budget objects with a given 'FiscalYearID', keyed by the alternate key
		''' </summary>
		Public Overloads Shared Function GetAlternateDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As Dictionary(Of String, clsGXBudget)
			' This returns the budgets of one fiscal year keyed by GetAlternateListKey rather than
			' GetListKey.
			Return GetAlternateDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
		End Function
		''' <summary>
		''' Returns a dictionary of Budget objects keyed by the alternate key
		''' </summary>
		Public Overloads Shared Function GetAlternateDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXBudget)
			Dim dict As New Dictionary(Of String, clsGXBudget)
			Dim obj As clsGXBudget
			Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

			Do While rdr.Read
				obj = MapToObject(rdr)
				' Dictionary.Add throws ArgumentException when two rows give the same alternate
				' list key. A repeated key therefore fails the load instead of dropping a row.
				dict.Add(obj.GetAlternateListKey, obj)
			Loop

			rdr.Close()

			Return dict
		End Function
		#End Region
	End Class
End Namespace
