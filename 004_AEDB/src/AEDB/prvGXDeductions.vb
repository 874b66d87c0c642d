' Reads and writes rows of the Deductions table by building SQL text and passing it to
' glbConnections.Connection, turning each result row into a clsGXDeductions. Every read goes
' through GetSelectString, whose column order must match the ordinals in MapToObject. The list,
' dictionary, hashtable and single-row lookups each open a reader with GetDataReader, map row by
' row and close it. Writes find a row by DeductionID: Insert fills in missing ids, Update and
' DeleteByKey filter on it, and DeleteWhere reads the matching rows first and then deletes them
' one at a time. The account-column lookups and the hand-written methods at the end are filters
' over these same paths.
Namespace AEDB
Friend Class prvGXDeductions

#Region "Generated code, do not modify"

#Region "Insert"

    ''' <summary>
    ''' Fills an empty RowID or DeductionID with a new GUID from the connection before building the
    ''' statement, so the object passed in holds the ids that were written and the caller can read
    ''' obj.DeductionID afterwards. Returns whatever Execute reports, which QuickInsert treats as
    ''' success when it is above zero.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXDeductions) As Integer

        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid()
        End If
        If obj.DeductionID = String.Empty Then
            obj.DeductionID = glbConnections.Connection.GetGuid()
        End If

        Dim strSQL As String

        ' The column list and the VALUES list below are matched by position, so a column added or
        ' moved here must be added or moved at the same place in both.
        strSQL = "INSERT INTO [Deductions] ("
        strSQL += "[RowID],"
        strSQL += "[DeductionID],"
        strSQL += "[Description],"
        strSQL += "[T4Box],"
        strSQL += "[RL1Box],"
        strSQL += "[DeductionType],"
        strSQL += "[Tag],"
        strSQL += "[MaxAnnualContribution],"
        strSQL += "[EmployerShareRate],"
        strSQL += "[EmployerShareExpenseAccountID],"
        strSQL += "[LiabilityAccountID],"
        strSQL += "[ExpenseAccountID],"
        strSQL += "[IncomeAccountID],"
        strSQL += "[IsActive]) VALUES ("

        strSQL += utlData.DbString(obj.RowID) & ","
        strSQL += utlData.DbString(obj.DeductionID) & ","
        strSQL += utlData.DbString(obj.Description) & ","
        strSQL += utlData.DbString(obj.T4Box) & ","
        strSQL += utlData.DbString(obj.RL1Box) & ","
        strSQL += utlData.DbString(obj.DeductionType) & ","
        strSQL += utlData.DbString(obj.Tag) & ","
        strSQL += utlData.DbString(obj.MaxAnnualContribution) & ","
        strSQL += utlData.DbString(obj.EmployerShareRate) & ","
        ' The four account columns go through DbStringFK, the same formatter the FK lookup methods
        ' use when they filter on these columns.
        strSQL += utlData.DbStringFK(obj.EmployerShareExpenseAccountID) & ","
        strSQL += utlData.DbStringFK(obj.LiabilityAccountID) & ","
        strSQL += utlData.DbStringFK(obj.ExpenseAccountID) & ","
        strSQL += utlData.DbStringFK(obj.IncomeAccountID) & ","
        strSQL += utlData.DbString(obj.IsActive) & ");"

        Return glbConnections.Connection.Execute(strSQL)

    End Function

#End Region

#Region "Update"

    ''' <summary>
    ''' Writes every column except RowID and DeductionID. The row is chosen by DeductionID through
    ''' GetPkWhereClause, so the key itself cannot be changed here, and an object whose DeductionID
    ''' matches no row updates nothing.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXDeductions) As Integer

        Dim strSQL As String = "UPDATE [Deductions] SET "
        strSQL += "[Description] = " & utlData.DbString(obj.Description) & ","
        strSQL += "[T4Box] = " & utlData.DbString(obj.T4Box) & ","
        strSQL += "[RL1Box] = " & utlData.DbString(obj.RL1Box) & ","
        strSQL += "[DeductionType] = " & utlData.DbString(obj.DeductionType) & ","
        strSQL += "[Tag] = " & utlData.DbString(obj.Tag) & ","
        strSQL += "[MaxAnnualContribution] = " & utlData.DbString(obj.MaxAnnualContribution) & ","
        strSQL += "[EmployerShareRate] = " & utlData.DbString(obj.EmployerShareRate) & ","
        strSQL += "[EmployerShareExpenseAccountID] = " & utlData.DbStringFK(obj.EmployerShareExpenseAccountID) & ","
        strSQL += "[LiabilityAccountID] = " & utlData.DbStringFK(obj.LiabilityAccountID) & ","
        strSQL += "[ExpenseAccountID] = " & utlData.DbStringFK(obj.ExpenseAccountID) & ","
        strSQL += "[IncomeAccountID] = " & utlData.DbStringFK(obj.IncomeAccountID) & ","
        strSQL += "[IsActive] = " & utlData.DbString(obj.IsActive)

        ' GetPkWhereClause starts with " WHERE ", including the leading space, which keeps it
        ' apart from the last SET value.
        strSQL += GetPkWhereClause(obj)

        Return glbConnections.Connection.Execute(strSQL)

    End Function

#End Region

#Region "GetSelectString"

    ''' <summary>
    ''' Builds the plain query and turns it into a TOP query; the ORDER BY is kept, so the rows
    ''' returned are the first ones in that order.
    ''' </summary>
    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As String

        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        ' "SELECT " is exactly seven characters, so Substring(7) leaves the text from "[RowID]"
        ' onward; "SELECT [RowID], ..." becomes "SELECT TOP(" + DbString(intRows) + ") [RowID],
        ' ...", with the WHERE and ORDER BY unchanged.
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7) 'chop off SELECT, and add TOP Rows
        Return strSQL

    End Function

    ''' <summary>
    ''' strWhere and strOrderBy are SQL fragments appended as given. An empty string for either
    ''' leaves that clause out, so ("", "") selects the whole table in no set order.
    ''' </summary>
    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSQL As String

        strSQL = "SELECT "
        ' MapToObject reads these columns by ordinals 0 to 13 in exactly this order.
        strSQL += "[RowID], [DeductionID], [Description], [T4Box], [RL1Box], [DeductionType], [Tag], [MaxAnnualContribution], [EmployerShareRate], [EmployerShareExpenseAccountID], [LiabilityAccountID], [ExpenseAccountID], [IncomeAccountID], [IsActive] "
        strSQL += "FROM [Deductions]"
        If Len(strWhere) > 0 Then
            strSQL += " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL += " ORDER BY " & strOrderBy
        End If
        Return strSQL

    End Function

#End Region

#Region "Exists"

    ''' <summary>
    ''' True when at least one row has this DeductionID; it runs a count rather than loading the
    ''' row.
    ''' </summary>
    Public Shared Function Exists(ByVal strDeductionID As String) As Boolean

        Dim strWhere As String = String.Empty

        strWhere = "[DeductionID] = " & utlData.DbString(strDeductionID)

        Return (Count(strWhere) > 0)

    End Function

#End Region

#Region "Count"

    ''' <summary>
    ''' An empty strWhere is passed through unchanged; CountAll relies on this to count the whole
    ''' table.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer

        Return glbConnections.Connection.Count("[Deductions]", strWhere)

    End Function

#End Region

#Region "GetPkWhereClause"

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXDeductions) As String

        Dim strWhere As String = " WHERE "
        strWhere += "[DeductionID] = " & utlData.DbString(obj.DeductionID)

        Return strWhere

    End Function

#End Region

#Region "GetDataReader"

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function

#End Region

#Region "GetDataSet"

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function

#End Region

#Region "MapToObject"

    ''' <summary>
    ''' The ordinals follow the column order in GetSelectString, so a reader built from any other
    ''' query would fill the wrong properties.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXDeductions

        Dim obj As New clsGXDeductions

        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.DeductionID, 1)
        rdr.MapValue(obj.Description, 2)
        rdr.MapValue(obj.T4Box, 3)
        rdr.MapValue(obj.RL1Box, 4)
        rdr.MapValue(obj.DeductionType, 5)
        rdr.MapValue(obj.Tag, 6)
        rdr.MapValue(obj.MaxAnnualContribution, 7)
        rdr.MapValue(obj.EmployerShareRate, 8)
        rdr.MapValue(obj.EmployerShareExpenseAccountID, 9)
        rdr.MapValue(obj.LiabilityAccountID, 10)
        rdr.MapValue(obj.ExpenseAccountID, 11)
        rdr.MapValue(obj.IncomeAccountID, 12)
        rdr.MapValue(obj.IsActive, 13)

        Return obj

    End Function

#End Region

#Region "QuickInsert"

    ''' <summary>
    ''' Returns the same object, with any generated ids filled in, when validation passes and Insert
    ''' reports at least one affected row. Otherwise it returns Nothing, and nothing is written if
    ''' validation fails.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXDeductions) As clsGXDeductions

        If Not obj.IsValidForInsertUpdateGen() Then
            Return Nothing
        End If

        If prvGXDeductions.Insert(obj) > 0 Then
            Return obj
        Else
            Return Nothing
        End If

    End Function

#End Region
    
#Region "GetHashTable"

    ''' <summary>
    ''' Keys are each object's GetListKey. Hashtable.Add throws on a duplicate key, and the Finally
    ''' block still closes the reader in that case.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim ht As New Hashtable
        Dim rdr As clsDbReader

        Dim obj As clsGXDeductions
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read
                obj = MapToObject(rdr)
                ht.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try
        Return ht

    End Function

#End Region

#Region "GetArrayList"

    ''' <summary>
    ''' Same mapping as GetList, but into an untyped ArrayList, so callers cast each item back to
    ''' clsGXDeductions.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim listObjects As New ArrayList
        Dim rdr As clsDbReader

        Dim obj As clsGXDeductions
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            listObjects.Add(obj)
        Loop
        rdr.Close()
        Return listObjects

    End Function

#End Region

#Region "GetList"

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXDeductions)

        Dim listObjects As New List(Of clsGXDeductions)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            listObjects.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return listObjects

    End Function

    ''' <summary>
    ''' Limits the result to intRows rows through the TOP form of the select; which rows come back
    ''' depends on strOrderBy.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As List(Of clsGXDeductions)

        Dim listObjects As New List(Of clsGXDeductions)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            listObjects.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return listObjects

    End Function

    Public Shared Function GetListAll() As List(Of clsGXDeductions)

        Return GetList("", "[Description]")

    End Function

#End Region

#Region "GetDictionary"

    ''' <summary>
    ''' Like GetHashTable but typed. Dictionary.Add throws when two rows give the same GetListKey,
    ''' and Finally closes the reader either way.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXDeductions)

        Dim dct As New Dictionary(Of String, clsGXDeductions)
        Dim rdr As clsDbReader

        Dim obj As clsGXDeductions
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read
                obj = MapToObject(rdr)
                dct.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try
        Return dct

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXDeductions)

        Return GetDictionary("", "[Description]")

    End Function

#End Region

#Region "CountAll"

    Public Shared Function CountAll() As Integer

        Return Count("")

    End Function

#End Region
    
#Region "GetByKey"

    ''' <summary>
    ''' Returns Nothing for an empty id without querying. The loop overwrites obj on each row, so
    ''' with several matches the last row read wins, and with none the result stays Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strDeductionID As String) As clsGXDeductions

        Dim obj As clsGXDeductions = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strDeductionID = String.Empty Then
            Return Nothing
        End If

        strWhere = "[DeductionID] = " & utlData.DbString(strDeductionID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        Return obj

    End Function

#End Region

#Region "GetByDescription"

    ''' <summary>
    ''' An empty description is still queried. When several rows share the description, the last one
    ''' read is returned; when none match, the result is Nothing.
    ''' </summary>
    Public Shared Function GetByDescription(ByVal strDescription As String) As clsGXDeductions

        Dim obj As clsGXDeductions = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[Description] = " & utlData.DbString(strDescription)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        Return obj

    End Function

#End Region

#Region "GetByRowID"

    ''' <summary>
    ''' Looks up by RowID, the generated row identifier, not by the DeductionID key; it uses the
    ''' same last-row-wins loop.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXDeductions

        Dim obj As clsGXDeductions = Nothing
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

#Region "DeleteByKey"

    ''' <summary>
    ''' Private, so outside code deletes through Delete, which takes the key from the object.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strDeductionID As String) As Integer

        Dim strSQL As String = "DELETE FROM [Deductions] WHERE "
        strSQL += "[DeductionID] = " & utlData.DbString(strDeductionID)

        Return glbConnections.Connection.Execute(strSQL)

    End Function

    Public Shared Function Delete(ByRef obj As clsGXDeductions) As Integer

        Return DeleteByKey(obj.DeductionID)

    End Function

#End Region
    
#Region "DeleteWhere"

    ''' <summary>
    ''' Loads the matching rows first, then deletes each by its DeductionID and adds up the counts
    ''' Execute returns. An empty strWhere matches, and so deletes, every row.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim intCount As Integer
        Dim obj As clsGXDeductions

        For Each obj In GetList(strWhere, "")
            intCount += prvGXDeductions.Delete(obj)
        Next
        Return intCount

    End Function

#End Region

#Region "DeleteAll"

    ''' <summary>
    ''' Goes through DeleteWhere, so rows are removed one statement at a time rather than by a
    ''' single DELETE.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer

        Return DeleteWhere("")

    End Function

#End Region

#Region "FK Functions"

#Region "EmployerShareExpenseAccountID"

#Region "CountByEmployerShareExpenseAccountID"

    ''' <summary>
    ''' Each of the four account columns has the same group: Count, GetList ordered by description,
    ''' GetDictionary with no order, and DeleteWhere, all filtering on the value formatted by
    ''' DbStringFK.
    ''' </summary>
    Public Shared Function CountByEmployerShareExpenseAccountID(ByVal strEmployerShareExpenseAccountID As String) As Integer

        Return glbConnections.Connection.Count("[Deductions]", "[EmployerShareExpenseAccountID] = " & utlData.DbStringFK(strEmployerShareExpenseAccountID))

    End Function

#End Region

#Region "GetArrayListByEmployerShareExpenseAccountID"

    Public Shared Function GetListByEmployerShareExpenseAccountID(ByVal strEmployerShareExpenseAccountID As String) As List(Of clsGXDeductions)

        Return GetList("[EmployerShareExpenseAccountID] = " & utlData.DbStringFK(strEmployerShareExpenseAccountID), "[Description]")

    End Function

#End Region

#Region "GetDictionaryByEmployerShareExpenseAccountID"

    Public Shared Function GetDictionaryByEmployerShareExpenseAccountID(ByVal strEmployerShareExpenseAccountID As String) As Dictionary(Of String, clsGXDeductions)

        Return GetDictionary("[EmployerShareExpenseAccountID] = " & utlData.DbStringFK(strEmployerShareExpenseAccountID), "")

    End Function

#End Region

#Region "DeleteByEmployerShareExpenseAccountID"

    Public Shared Function DeleteByEmployerShareExpenseAccountID(ByVal strEmployerShareExpenseAccountID As String) As Integer

        Return DeleteWhere("[EmployerShareExpenseAccountID] = " & utlData.DbStringFK(strEmployerShareExpenseAccountID))

    End Function

#End Region

#End Region

#Region "LiabilityAccountID"

#Region "CountByLiabilityAccountID"

    Public Shared Function CountByLiabilityAccountID(ByVal strLiabilityAccountID As String) As Integer

        Return glbConnections.Connection.Count("[Deductions]", "[LiabilityAccountID] = " & utlData.DbStringFK(strLiabilityAccountID))

    End Function

#End Region

#Region "GetArrayListByLiabilityAccountID"

    Public Shared Function GetListByLiabilityAccountID(ByVal strLiabilityAccountID As String) As List(Of clsGXDeductions)

        Return GetList("[LiabilityAccountID] = " & utlData.DbStringFK(strLiabilityAccountID), "[Description]")

    End Function

#End Region

#Region "GetDictionaryByLiabilityAccountID"

    Public Shared Function GetDictionaryByLiabilityAccountID(ByVal strLiabilityAccountID As String) As Dictionary(Of String, clsGXDeductions)

        Return GetDictionary("[LiabilityAccountID] = " & utlData.DbStringFK(strLiabilityAccountID), "")

    End Function

#End Region

#Region "DeleteByLiabilityAccountID"

    Public Shared Function DeleteByLiabilityAccountID(ByVal strLiabilityAccountID As String) As Integer

        Return DeleteWhere("[LiabilityAccountID] = " & utlData.DbStringFK(strLiabilityAccountID))

    End Function

#End Region

#End Region

#Region "ExpenseAccountID"

#Region "CountByExpenseAccountID"

    Public Shared Function CountByExpenseAccountID(ByVal strExpenseAccountID As String) As Integer

        Return glbConnections.Connection.Count("[Deductions]", "[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID))

    End Function

#End Region

#Region "GetArrayListByExpenseAccountID"

    Public Shared Function GetListByExpenseAccountID(ByVal strExpenseAccountID As String) As List(Of clsGXDeductions)

        Return GetList("[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID), "[Description]")

    End Function

#End Region

#Region "GetDictionaryByExpenseAccountID"

    Public Shared Function GetDictionaryByExpenseAccountID(ByVal strExpenseAccountID As String) As Dictionary(Of String, clsGXDeductions)

        Return GetDictionary("[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID), "")

    End Function

#End Region

#Region "DeleteByExpenseAccountID"

    Public Shared Function DeleteByExpenseAccountID(ByVal strExpenseAccountID As String) As Integer

        Return DeleteWhere("[ExpenseAccountID] = " & utlData.DbStringFK(strExpenseAccountID))

    End Function

#End Region

#End Region

#Region "IncomeAccountID"

#Region "CountByIncomeAccountID"

    Public Shared Function CountByIncomeAccountID(ByVal strIncomeAccountID As String) As Integer

        Return glbConnections.Connection.Count("[Deductions]", "[IncomeAccountID] = " & utlData.DbStringFK(strIncomeAccountID))

    End Function

#End Region

#Region "GetArrayListByIncomeAccountID"

    Public Shared Function GetListByIncomeAccountID(ByVal strIncomeAccountID As String) As List(Of clsGXDeductions)

        Return GetList("[IncomeAccountID] = " & utlData.DbStringFK(strIncomeAccountID), "[Description]")

    End Function

#End Region

#Region "GetDictionaryByIncomeAccountID"

    Public Shared Function GetDictionaryByIncomeAccountID(ByVal strIncomeAccountID As String) As Dictionary(Of String, clsGXDeductions)

        Return GetDictionary("[IncomeAccountID] = " & utlData.DbStringFK(strIncomeAccountID), "")

    End Function

#End Region

#Region "DeleteByIncomeAccountID"

    Public Shared Function DeleteByIncomeAccountID(ByVal strIncomeAccountID As String) As Integer

        Return DeleteWhere("[IncomeAccountID] = " & utlData.DbStringFK(strIncomeAccountID))

    End Function

#End Region

#End Region

#End Region

#End Region

#Region "User Created Methods"

    ''' <summary>
    ''' Returns the distinct Tag values in the table as list items, leaving out the empty tag and
    ''' the literal "REV". And does not short-circuit, so both comparisons run for every item.
    ''' </summary>
    Public Shared Function GetRemittedTagsAsListItems() As List(Of agxListItemString)

        Dim listTags As List(Of agxListItemString) = _
            glbConnections.Connection.GetUniqueAsListItems("[Deductions]", "[Tag]")

        Dim listReturnObjects As New List(Of agxListItemString)
        For Each obj As agxListItemString In listTags
            If obj.Text <> String.Empty And obj.Text <> "REV" Then
                listReturnObjects.Add(obj)
            End If
        Next
        Return listReturnObjects

    End Function

    Public Shared Function GetArrayListByUnremitted() As List(Of clsGXDeductions)
        ' Keeps deductions that have a liability account and appear in at least one pay cheque
        ' detail row whose DetailType is "D" and whose Remitted flag is False. The detail rows are
        ' joined to PayCheques on PayChequeID.
        Dim strWhere As String = "LiabilityAccountID IS NOT NULL AND "
        strWhere += "DeductionID IN ( "
        strWhere += "SELECT D.DeductionID FROM PayCheques AS R INNER JOIN PayChequeDetails AS D ON R.PayChequeID = D.PayChequeID "
        strWhere = strWhere & "WHERE D.DetailType = " & utlData.DbString("D") & " AND "
        strWhere = strWhere & "D.Remitted = " & utlData.DbString(False) & ")"

        Return prvGXDeductions.GetList(strWhere, "Description")
    End Function

    Public Shared Function GetArrayListAll() As ArrayList

        Return GetArrayList("", "Description")

    End Function

    ''' <summary>
    ''' Only rows whose IsActive equals the formatted True value, ordered by description.
    ''' </summary>
    Public Shared Function GetArrayListActive() As ArrayList

        Return GetArrayList("IsActive = " & utlData.DbString(True), "Description")

    End Function

    ''' <summary>
    ''' The whole table keyed by GetListKey; a duplicate key throws, as in GetHashTable.
    ''' </summary>
    Public Shared Function GetHashTableAll() As Hashtable

        Return GetHashTable("", "Description")

    End Function

#End Region

End Class
End Namespace
