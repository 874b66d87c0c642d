			
'************************************************************************************************************************
'* prvGXDeductions
'* prv methods for the table "Deductions"
'************************************************************************************************************************
Friend Class prvGXDeductions

#Region "INSERT"

	''' <summary>
	''' Fills in any empty RowID or DeductionID with a new value from the connection's GetGuid
	''' before building the statement. Because obj is ByRef and the keys are set on the object, the
	''' caller sees the generated keys afterwards and can use DeductionID for later Update or Delete
	''' calls.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXDeductions) As Integer
	
		'set the primary key before writing
		If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
		If obj.DeductionID = String.Empty Then obj.DeductionID = glbConnections.Connection.GetGuid()
		
		' The column list and the value list are built in the same order, so a column added to one
		' must go at the same position in the other. The four account columns are formatted with
		' DbStringFK and every other value with DbString, and the result of Execute is returned
		' unchanged.
		Dim strSQL As String
		strSQL = "INSERT INTO [Deductions] ("
		strSQL &= "[RowID],"
		strSQL &= "[DeductionID],"
		strSQL &= "[Description],"
		strSQL &= "[T4Box],"
		strSQL &= "[RL1Box],"
		strSQL &= "[DeductionType],"
		strSQL &= "[Tag],"
		strSQL &= "[MaxAnnualContribution],"
		strSQL &= "[EmployerShareRate],"
		strSQL &= "[EmployerShareExpenseAccountID],"
		strSQL &= "[LiabilityAccountID],"
		strSQL &= "[ExpenseAccountID],"
		strSQL &= "[IncomeAccountID],"
		strSQL &= "[IsActive]) VALUES ("
		strSQL &= DbString(obj.RowID) & ","
		strSQL &= DbString(obj.DeductionID) & ","
		strSQL &= DbString(obj.Description) & ","
		strSQL &= DbString(obj.T4Box) & ","
		strSQL &= DbString(obj.RL1Box) & ","
		strSQL &= DbString(obj.DeductionType) & ","
		strSQL &= DbString(obj.Tag) & ","
		strSQL &= DbString(obj.MaxAnnualContribution) & ","
		strSQL &= DbString(obj.EmployerShareRate) & ","
		strSQL &= DbStringFK(obj.EmployerShareExpenseAccountID) & ","
		strSQL &= DbStringFK(obj.LiabilityAccountID) & ","
		strSQL &= DbStringFK(obj.ExpenseAccountID) & ","
		strSQL &= DbStringFK(obj.IncomeAccountID) & ","
		strSQL &= DbString(obj.IsActive) & ");"
		Return glbConnections.Connection.Execute(strSQL)
		
	End Function

#End Region

#Region "UPDATE"

	''' <summary>
	''' Rewrites every column except RowID and DeductionID. The row is found only by DeductionID
	''' through GetPkWhereClause, so DeductionID must already hold the stored key, and a changed
	''' RowID on the object is not written.
	''' </summary>
	Public Shared Function Update(ByRef obj As clsGXDeductions) As Integer
  
		Dim strSQL As String
		strSQL = "UPDATE [Deductions] SET "
		strSQL &= "[Description] = " & DbString(obj.Description) & ","
		strSQL &= "[T4Box] = " & DbString(obj.T4Box) & ","
		strSQL &= "[RL1Box] = " & DbString(obj.RL1Box) & ","
		strSQL &= "[DeductionType] = " & DbString(obj.DeductionType) & ","
		strSQL &= "[Tag] = " & DbString(obj.Tag) & ","
		strSQL &= "[MaxAnnualContribution] = " & DbString(obj.MaxAnnualContribution) & ","
		strSQL &= "[EmployerShareRate] = " & DbString(obj.EmployerShareRate) & ","
		strSQL &= "[EmployerShareExpenseAccountID] = " & DbStringFK(obj.EmployerShareExpenseAccountID) & ","
		strSQL &= "[LiabilityAccountID] = " & DbStringFK(obj.LiabilityAccountID) & ","
		strSQL &= "[ExpenseAccountID] = " & DbStringFK(obj.ExpenseAccountID) & ","
		strSQL &= "[IncomeAccountID] = " & DbStringFK(obj.IncomeAccountID) & ","
		strSQL &= "[IsActive] = " & DbString(obj.IsActive)
		strSQL &= GetPkWhereClause(obj)
		Return glbConnections.Connection.Execute(strSQL)
		
	End Function

#End Region

#Region "GET STRING"

	''' <summary>
	''' Builds the plain SELECT and then replaces its leading "SELECT " with a TOP clause. That
	''' prefix is exactly 7 characters, so Substring(7) keeps everything from "[RowID]," onward, and
	''' the text becomes "SELECT TOP(" plus DbString(intRows) plus ") [RowID], ...". This holds only
	''' while the two-argument overload starts with "SELECT " followed directly by the first column.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
		Dim strSQL As String
		strSQL = GetSelectString(strWhere, strOrderBy)
		strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)
		Return strSQL
	End Function
	
	''' <summary>
	''' The column order here fixes the ordinals that MapToObject reads (RowID is 0, IsActive is
	''' 13), so the two must be changed together. An empty or Nothing strWhere or strOrderBy has Len
	''' zero and adds no clause; any other text is appended as raw SQL after WHERE or ORDER BY.
	''' </summary>
	Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
		Dim strSQL As String
		strSQL = "SELECT "
		strSQL &= "[RowID], "
		strSQL &= "[DeductionID], "
		strSQL &= "[Description], "
		strSQL &= "[T4Box], "
		strSQL &= "[RL1Box], "
		strSQL &= "[DeductionType], "
		strSQL &= "[Tag], "
		strSQL &= "[MaxAnnualContribution], "
		strSQL &= "[EmployerShareRate], "
		strSQL &= "[EmployerShareExpenseAccountID], "
		strSQL &= "[LiabilityAccountID], "
		strSQL &= "[ExpenseAccountID], "
		strSQL &= "[IncomeAccountID], "
		strSQL &= "[IsActive] "
		strSQL &= "FROM [Deductions]"
		If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
		If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy
		Return strSQL		
	End Function

#End Region

#Region "EXISTS"

	''' <summary>
	''' True when at least one row has this DeductionID, counted through Count.
	''' </summary>
	Public Shared Function Exists(ByVal strDeductionID As String) As Boolean
		Dim strError As String = String.Empty
		Return (Count("[DeductionID] = " & DbString(strDeductionID)) > 0)
	End Function

	''' <summary>
	''' Counts rows with exactly this Description; any count above zero gives True.
	''' </summary>
	Public Shared Function ExistsByDescription(ByVal strDescription As String) As Boolean
		Return (glbConnections.Connection.Count("[Deductions]", "[Description] = " & DbStringFK(strDescription)) > 0)
	End Function

	''' <summary>
	''' Unlike the other Exists checks, this is True only when exactly one row has the RowID; zero
	''' matches and several matches both give False.
	''' </summary>
	Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
		Return (glbConnections.Connection.Count("[Deductions]", "[RowID] = " & DbStringFK(strRowID)) = 1)
	End Function

	''' <summary>
	''' True when any deduction uses the given account as its liability account, counted directly on
	''' the connection.
	''' </summary>
	Public Shared Function ExistsByLiabilityAccountID(ByVal strLiabilityAccountID As String) As Boolean
		Return (glbConnections.Connection.Count("[Deductions]", "[LiabilityAccountID] = " & DbStringFK(strLiabilityAccountID)) > 0)
	End Function

#End Region

#Region "COUNT"

	''' <summary>
	''' strWhere is passed through as written; CountAll passes an empty string to count every row.
	''' </summary>
	Public Shared Function Count(ByVal strWhere As String) As Integer
		Return glbConnections.Connection.Count("[Deductions]", strWhere)
	End Function

#End Region

#Region "PK WHERE"

	''' <summary>
	''' Returns the clause with its leading space and WHERE keyword, ready to append to a statement
	''' that ends without one, as Update does.
	''' </summary>
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXDeductions) As String
		Dim strWhere As String = " WHERE "
		strWhere &= "[DeductionID] = " & DbString(obj.DeductionID)
		Return strWhere
	End Function

#End Region

#Region "DATA READER"

	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function

	''' <summary>
	''' Same as the two-argument reader but limited to intRows rows through the TOP form of the
	''' query.
	''' </summary>
	Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
	End Function

#End Region

#Region "DATA SET"

	''' <summary>
	''' Loads the same columns as the readers into a DataSet in one call; there is no TOP variant.
	''' </summary>
	Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function

#End Region

#Region "MAP TO OBJECT"

	''' <summary>
	''' Reads the current row by ordinal position, so the indexes 0 to 13 must match the column
	''' order in GetSelectString. The caller must already have advanced the reader with Read, and
	''' the reader is left open.
	''' </summary>
	Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXDeductions
		Dim obj As clsGXDeductions = New clsGXDeductions
		With obj
			rdr.MapValue(.RowID, 0)
			rdr.MapValue(.DeductionID, 1)
			rdr.MapValue(.Description, 2)
			rdr.MapValue(.T4Box, 3)
			rdr.MapValue(.RL1Box, 4)
			rdr.MapValue(.DeductionType, 5)
			rdr.MapValue(.Tag, 6)
			rdr.MapValue(.MaxAnnualContribution, 7)
			rdr.MapValue(.EmployerShareRate, 8)
			rdr.MapValue(.EmployerShareExpenseAccountID, 9)
			rdr.MapValue(.LiabilityAccountID, 10)
			rdr.MapValue(.ExpenseAccountID, 11)
			rdr.MapValue(.IncomeAccountID, 12)
			rdr.MapValue(.IsActive, 13)
		End With
		Return obj
	End Function

#End Region

#Region "GET HASHTABLE"

	''' <summary>
	''' Keys each row by its GetListKey. Hashtable.Add throws if two rows produce the same key, and
	''' the Finally block still closes the reader in that case. The order from strOrderBy is not
	''' kept, since a Hashtable keeps no order.
	''' </summary>
	Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
		Dim hshData As New Hashtable
		Dim obj As clsGXDeductions
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read()
				obj = prvGXDeductions.MapToObject(rdr)
				hshData.Add(obj.GetListKey, obj)
			Loop
		Finally
			rdr.Close()
		End Try
		Return hshData
	End Function

#End Region

#Region "GET ARRAYLIST"

	''' <summary>
	''' Returns an untyped list in the order set by strOrderBy, closing the reader after the last
	''' row is read.
	''' </summary>
	Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
		Dim arr As New ArrayList
		Dim obj As clsGXDeductions
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			obj = prvGXDeductions.MapToObject(rdr)
			arr.Add(obj)
		Loop
		rdr.Close()
		Return arr
	End Function

#End Region

#Region "GET LIST"

	Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXDeductions)
		Dim list As New List(Of clsGXDeductions)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Do While rdr.Read()
			list.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		Return list
	End Function

	''' <summary>
	''' Takes only the first intRows rows, so strOrderBy decides which rows those are.
	''' </summary>
	Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXDeductions)
		Dim list As New List(Of clsGXDeductions)
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
		Do While rdr.Read()
			list.Add(MapToObject(rdr))
		Loop
		rdr.Close()
		Return list
	End Function


	''' <summary>
	''' Every deduction, sorted by Description.
	''' </summary>
	Public Shared Function GetListAll() As List(Of clsGXDeductions)
		Return GetList("", "[Description]")
	End Function

#End Region

#Region "GET DICTIONARY"

	''' <summary>
	''' Typed counterpart of GetHashTable. Dictionary.Add throws on a repeated GetListKey, and the
	''' reader is closed by the Finally either way.
	''' </summary>
	Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXDeductions)
		Dim hsh As New Dictionary(Of String, clsGXDeductions)
		Dim obj As clsGXDeductions
		Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
		Try
			Do While rdr.Read()
				obj = MapToObject(rdr)
				hsh.Add(obj.GetListKey(), obj)
			Loop
		Finally
			rdr.Close()
		End Try
		Return hsh
	End Function
	
	Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXDeductions)
		Return (GetDictionary("", "[Description]"))
	End Function


#End Region

#Region "COUNT ALL"

	Public Shared Function CountAll() As Integer
		Return Count("")
	End Function

#End Region

#Region "OBJ BY KEY"

	''' <summary>
	''' An empty ID returns Nothing without querying. Otherwise the loop keeps overwriting obj, so
	''' the result is Nothing when no row matches and the last row read when more than one does.
	''' </summary>
	Public Shared Function GetByKey(ByVal strDeductionID As String) As clsGXDeductions
		If strDeductionID = String.Empty Then Return Nothing
		Dim strError As String
		strError = String.Empty
		Dim obj As clsGXDeductions = Nothing
		Dim rdr As clsDbReader = GetDataReader("[DeductionID] = " & DbString(strDeductionID), "")
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function


	''' <summary>
	''' Unlike GetByKey there is no empty-string guard, so an empty Description is queried like any
	''' other value. When several rows match, the last one read is returned.
	''' </summary>
	Public Shared Function GetByDescription(ByVal strDescription As String) As clsGXDeductions
		Dim strError As String
		strError = String.Empty
		Dim obj As clsGXDeductions = Nothing
		Dim rdr As clsDbReader = GetDataReader("[Description] = " & DbString(strDescription), "")
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function

	''' <summary>
	''' Looks the row up by RowID rather than by DeductionID, and returns Nothing when no row
	''' matches.
	''' </summary>
	Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXDeductions
		Dim strError As String
		strError = String.Empty
		Dim obj As clsGXDeductions = Nothing
		Dim rdr As clsDbReader = GetDataReader("[RowID] = " & DbString(strRowID), "")
		Do While rdr.Read()
			obj = MapToObject(rdr)
		Loop
		rdr.Close()
		Return obj
	End Function

#End Region

#Region "DELETE BY KEY"

	''' <summary>
	''' Deletes by DeductionID alone. The method is Private, so callers go through Delete or
	''' DeleteWhere.
	''' </summary>
	Private Shared Function DeleteByKey(ByVal strDeductionID As String) As Integer
		Dim strSQL As String
		strSQL = "DELETE FROM [Deductions] WHERE "
		strSQL &= "[DeductionID] = " & DbString(strDeductionID)
		Return glbConnections.Connection.Execute(strSQL)
	End Function

#End Region

#Region "DELETE"

	Public Shared Function Delete(ByRef obj As clsGXDeductions) As Integer
		Return DeleteByKey(obj.DeductionID)
	End Function

	''' <summary>
	''' Loads the matching rows first and then deletes each one by its DeductionID, summing what
	''' each Delete returns. An empty strWhere matches every row, which is how DeleteAll works.
	''' </summary>
	Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
		Dim intRV As Integer
		For Each obj As clsGXDeductions In GetList(strWhere, "")
			intRV += Delete(obj)
		Next
		Return intRV
	End Function


	Public Shared Function DeleteAll() As Integer
		Return DeleteWhere("")
	End Function

#End Region

#Region "INDEXES"


	''' <summary>
	''' Each of the four account columns has the same set of methods: a count, a list sorted by
	''' Description, an unordered dictionary keyed by GetListKey, and a delete that goes through
	''' DeleteWhere row by row. All of them format the account ID with DbStringFK.
	''' </summary>
	Public Shared Function CountByEmployerShareExpenseAccountID(ByVal strEmployerShareExpenseAccountID As String) As Integer
		Return glbConnections.Connection.Count("[Deductions]", "[EmployerShareExpenseAccountID] = " & DbStringFK(strEmployerShareExpenseAccountID))
	End Function

	Public Shared Function GetListByEmployerShareExpenseAccountID(ByVal strEmployerShareExpenseAccountID As String) As List(Of clsGXDeductions)
		Return GetList("[EmployerShareExpenseAccountID] = " & DbStringFK(strEmployerShareExpenseAccountID), "[Description]")
	End Function

	Public Shared Function GetDictionaryByEmployerShareExpenseAccountID(ByVal strEmployerShareExpenseAccountID As String) As Dictionary(Of String, clsGXDeductions)
		Return GetDictionary("[EmployerShareExpenseAccountID] = " & DbStringFK(strEmployerShareExpenseAccountID), "")
	End Function

	Public Shared Function DeleteByEmployerShareExpenseAccountID(ByVal strEmployerShareExpenseAccountID As String) As Integer
		Return DeleteWhere("[EmployerShareExpenseAccountID] = " & DbStringFK(strEmployerShareExpenseAccountID))
	End Function

	Public Shared Function CountByLiabilityAccountID(ByVal strLiabilityAccountID As String) As Integer
		Return glbConnections.Connection.Count("[Deductions]", "[LiabilityAccountID] = " & DbStringFK(strLiabilityAccountID))
	End Function

	Public Shared Function GetListByLiabilityAccountID(ByVal strLiabilityAccountID As String) As List(Of clsGXDeductions)
		Return GetList("[LiabilityAccountID] = " & DbStringFK(strLiabilityAccountID), "[Description]")
	End Function

	Public Shared Function GetDictionaryByLiabilityAccountID(ByVal strLiabilityAccountID As String) As Dictionary(Of String, clsGXDeductions)
		Return GetDictionary("[LiabilityAccountID] = " & DbStringFK(strLiabilityAccountID), "")
	End Function

	Public Shared Function DeleteByLiabilityAccountID(ByVal strLiabilityAccountID As String) As Integer
		Return DeleteWhere("[LiabilityAccountID] = " & DbStringFK(strLiabilityAccountID))
	End Function

	Public Shared Function CountByExpenseAccountID(ByVal strExpenseAccountID As String) As Integer
		Return glbConnections.Connection.Count("[Deductions]", "[ExpenseAccountID] = " & DbStringFK(strExpenseAccountID))
	End Function

	Public Shared Function GetListByExpenseAccountID(ByVal strExpenseAccountID As String) As List(Of clsGXDeductions)
		Return GetList("[ExpenseAccountID] = " & DbStringFK(strExpenseAccountID), "[Description]")
	End Function

	Public Shared Function GetDictionaryByExpenseAccountID(ByVal strExpenseAccountID As String) As Dictionary(Of String, clsGXDeductions)
		Return GetDictionary("[ExpenseAccountID] = " & DbStringFK(strExpenseAccountID), "")
	End Function

	Public Shared Function DeleteByExpenseAccountID(ByVal strExpenseAccountID As String) As Integer
		Return DeleteWhere("[ExpenseAccountID] = " & DbStringFK(strExpenseAccountID))
	End Function

	Public Shared Function CountByIncomeAccountID(ByVal strIncomeAccountID As String) As Integer
		Return glbConnections.Connection.Count("[Deductions]", "[IncomeAccountID] = " & DbStringFK(strIncomeAccountID))
	End Function

	Public Shared Function GetListByIncomeAccountID(ByVal strIncomeAccountID As String) As List(Of clsGXDeductions)
		Return GetList("[IncomeAccountID] = " & DbStringFK(strIncomeAccountID), "[Description]")
	End Function

	Public Shared Function GetDictionaryByIncomeAccountID(ByVal strIncomeAccountID As String) As Dictionary(Of String, clsGXDeductions)
		Return GetDictionary("[IncomeAccountID] = " & DbStringFK(strIncomeAccountID), "")
	End Function

	Public Shared Function DeleteByIncomeAccountID(ByVal strIncomeAccountID As String) As Integer
		Return DeleteWhere("[IncomeAccountID] = " & DbStringFK(strIncomeAccountID))
	End Function

#End Region

#Region "OTHER"

	' Remitted Tags (for Other Deductions)
	Public Shared Function GetRemittedTagsAsListItems() As List(Of GARDENIA.AEListItemString)
		
		' Takes the distinct Tag values in the table and keeps every item except those whose text
		' is empty or "REV", in the order GetUniqueAsListItems returned them.
		Dim list As List(Of GARDENIA.AEListItemString) = glbConnections.Connection.GetUniqueAsListItems("[Deductions]", "[Tag]")
		Dim listReturn As New List(Of GARDENIA.AEListItemString)
		For Each item As GARDENIA.AEListItemString In list
			If item.Text <> String.Empty And item.Text <> "REV" Then 'DO not want this populated in GX
				listReturn.Add(item)
			End If
		Next
		Return listReturn
	End Function

	Public Shared Function GetArrayListAll() As ArrayList
		Return (prvGXDeductions.GetArrayList("", "Description"))
	End Function

	''' <summary>
	''' Active rows only, matching IsActive against DbString(True), sorted by Description.
	''' </summary>
	Public Shared Function GetArrayListActive() As ArrayList
		Return (prvGXDeductions.GetArrayList("IsActive = " & DbString(True), "Description"))
	End Function

	''' <summary>
	''' Returns each DeductionID that appears with a non-zero amount on this employee's cheques
	''' dated from January 1 of the cheque date's year through the cheque date itself. BETWEEN
	''' includes both ends, so a cheque on the given date counts. For a cheque date in March,
	''' cheques from January and February of that year are included, but those from the previous
	''' December are not. DISTINCT lists each deduction once.
	''' </summary>
	Public Shared Function GetIDListForEmployeeAndDate(ByVal strEmployeeID As String, ByVal dtmChequeDate As DateTime) As List(Of String)
		Dim strSQL As String = "SELECT DISTINCT [DeductionID]"
		strSQL &= " FROM [PayCheques], [PayChequeDetails]"
		strSQL &= " WHERE [PayCheques].[PayChequeID] = [PayChequeDetails].[PayChequeID]"
		strSQL &= " AND [PayCheques].[EmployeeID] = " & DbString(strEmployeeID) 
		strSQL &= " AND [PayCheques].[ChequeDate] BETWEEN " & DbString(New Date(dtmChequeDate.Year, 1, 1)) & " AND " & DbString(dtmChequeDate) & " " ' In the Year
		strSQL &= " AND [PayChequeDetails].[Amount] <> 0"
		strSQL &= " AND [PayChequeDetails].[DeductionID] IS NOT NULL"
		Return glbConnections.Connection.GetStringList(strSQL)
	End Function


	''' <summary>
	''' Typed counterpart of GetArrayListActive, with the same filter and sort.
	''' </summary>
	Public Shared Function GetListActive() As List(Of clsGXDeductions)
		Dim list As List(Of clsGXDeductions)
		list = prvGXDeductions.GetList("IsActive = " & DbString(True), "Description")
		Return list
	End Function

#End Region

End Class
