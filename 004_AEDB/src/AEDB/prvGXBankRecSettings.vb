' Builds and runs SQL for the BankRecSettings table, turning clsGXBankRecSettings objects into
' INSERT, UPDATE and DELETE statements and turning reader rows back into objects. Every statement
' goes through the shared glbConnections.Connection. Reads are assembled by GetSelectString,
' opened by GetDataReader and converted row by row in MapToObject, whose column ordinals depend on
' the SELECT column order. Update and the key deletes pick a row by BankRecSettingID; RowID is
' filled on insert and read only by GetByRowID. Filter and sort arguments are raw SQL fragments
' appended after WHERE and ORDER BY.
Namespace AEDB
Friend Class prvGXBankRecSettings
	''' <summary>
	''' Fills RowID and BankRecSettingID with new GUIDs from the connection when they are empty, so
	''' the caller's object carries the keys that were written. The Execute result is returned
	''' unchanged, and QuickInsert treats a value above zero as success.
	''' </summary>
	Public Shared Function Insert(ByRef obj As clsGXBankRecSettings) As Integer
		Dim intResult As Integer
		Dim strSql As String
        If obj.RowID = String.Empty Then
			obj.RowID = glbConnections.Connection.GetGuid()
		End If
        If obj.BankRecSettingID = String.Empty Then
			obj.BankRecSettingID = glbConnections.Connection.GetGuid()
		End If
		strSql = "INSERT INTO [BankRecSettings] ("
        strSql = strSql + "[RowID],"
        strSql = strSql + "[BankRecSettingID],"
        strSql = strSql + "[BankAccountID],"
        strSql = strSql + "[BankDate],"
        strSql = strSql + "[BankBalance]) VALUES ("
        strSql = strSql + DbString(obj.RowID) + ","
        strSql = strSql + DbString(obj.BankRecSettingID) + ","
        ' BankAccountID goes through DbStringFK rather than DbString, the same helper used by
        ' Update and by the BankAccountID count, list, dictionary and delete filters.
        strSql = strSql + DbStringFK(obj.BankAccountID) + ","
        strSql = strSql + DbString(obj.BankDate) + ","
        strSql = strSql + DbString(obj.BankBalance) + ");"
        intResult = glbConnections.Connection.Execute(strSql)
        Return intResult
    End Function
    ''' <summary>
    ''' Rewrites only BankAccountID, BankDate and BankBalance; the key columns are never changed,
    ''' and the target row is chosen by the BankRecSettingID already in obj.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXBankRecSettings) As Integer
        Dim intResult As Integer
        Dim strSql As String
        strSql = "UPDATE [BankRecSettings] SET "
        strSql = strSql + "[BankAccountID] = " + DbStringFK(obj.BankAccountID) + ","
        strSql = strSql + "[BankDate] = " + DbString(obj.BankDate) + ","
        strSql = strSql + "[BankBalance] = " + DbString(obj.BankBalance)
		' GetPkWhereClause begins with a space, which separates WHERE from the last SET value.
		strSql = strSql + GetPkWhereClause(obj)
		intResult = glbConnections.Connection.Execute(strSql)
		Return intResult
	End Function
	#Region " Private shared helper functions "


    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, _
                                            intRows As Integer) As String
        Dim strSql As String
        strSql = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops the 7-character prefix "SELECT " and rebuilds it with a TOP clause,
        ' so "SELECT [RowID], ..." becomes "SELECT TOP(" + DbString(intRows) + ") [RowID], ..."
        ' with the WHERE and ORDER BY tail kept as is.
        strSql = "SELECT TOP(" + DbString(intRows) + ") " + strSql.Substring(7)
        Return strSql
    End Function
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
		Dim strSql As String
        strSql = "SELECT "
        ' This column order fixes the ordinals 0 to 4 that MapToObject reads, so adding or
        ' reordering a column means changing both places.
        strSql = strSql + "[RowID], [BankRecSettingID], [BankAccountID], [BankDate], [BankBalance] "
        strSql = strSql + "FROM [BankRecSettings]"
		' An empty or Nothing filter or sort (Len gives 0 for both) leaves the clause out, which
		' is how the All methods read the whole table.
		If Len(strWhere) > 0 Then
			strSql = strSql + " WHERE " + strWhere
		End If
		If Len(strOrderBy) > 0 Then
			strSql = strSql + " ORDER BY " + strOrderBy
		End If
		Return strSql
	End Function
	''' <summary>
	''' True when at least one row has this BankRecSettingID, found through Count without loading
	''' the row.
	''' </summary>
	Public Shared Function Exists(strBankRecSettingID As String) As Boolean
		Dim strWhere As String = String.Empty
        strWhere = "[BankRecSettingID] = " + DbString(strBankRecSettingID)
        Return (Count(strWhere) > 0)
	End Function
	Public Shared Function Count(strWhere As String) As Integer
		Dim intCount As Integer
		intCount = glbConnections.Connection.Count("[BankRecSettings]", strWhere)
		Return intCount
	End Function
	Private Shared Function GetPkWhereClause(ByRef obj As clsGXBankRecSettings) As String
		Dim strWhere As String = " WHERE "
		strWhere = strWhere + "[BankRecSettingID] = " + DbString(obj.BankRecSettingID)
		Return strWhere
	End Function
	Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
		Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
	End Function
    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, _
                                         intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function
    Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
		Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
	End Function
	''' <summary>
	''' Reads only the current row; callers must call Read on the reader before each call.
	''' </summary>
	Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBankRecSettings
		Dim obj As New clsGXBankRecSettings

        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.BankRecSettingID, 1)
        rdr.MapValue(obj.BankAccountID, 2)
        rdr.MapValue(obj.BankDate, 3)
        rdr.MapValue(obj.BankBalance, 4)

		Return obj
	End Function
	''' <summary>
	''' Returns Nothing without touching the database when IsValidForInsertUpdateGen fails, and also
	''' when Insert reports zero or less; otherwise returns the same object, now holding any
	''' generated keys.
	''' </summary>
	Public Shared Function QuickInsert(ByRef obj As clsGXBankRecSettings) As clsGXBankRecSettings
		If obj.IsValidForInsertUpdateGen() = False Then
			Return Nothing
		End If
        If Insert(obj) > 0 Then
            Return obj
        Else
            Return Nothing
        End If
    End Function
    Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
        Dim objMyCollection As Hashtable = New Hashtable
        Dim obj As clsGXBankRecSettings
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                obj = MapToObject(rdr)
                ' Hashtable.Add throws on a duplicate GetListKey value; the Finally block still
                ' closes the reader when that happens.
                objMyCollection.Add(obj.GetListKey(), obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return objMyCollection
    End Function
    Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
        Dim objMyCollection As New ArrayList
        Dim obj As clsGXBankRecSettings
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        ' Rows are added in reader order, so strOrderBy alone decides the order of the result.
        While rdr.Read
            obj = MapToObject(rdr)
            objMyCollection.Add(obj)
        End While
        rdr.Close()
        Return objMyCollection
    End Function
    Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXBankRecSettings)
        Dim objMyCollection As New List(Of clsGXBankRecSettings)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objMyCollection.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return objMyCollection
    End Function
    ''' <summary>
    ''' Same as GetList but limited to intRows rows through the TOP form of GetSelectString.
    ''' </summary>
    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXBankRecSettings)
        Dim objMyCollection As New List(Of clsGXBankRecSettings)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            objMyCollection.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return objMyCollection
    End Function
    Public Shared Function GetListAll() As List(Of clsGXBankRecSettings)
        Return GetList(String.Empty, String.Empty)
    End Function
    Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXBankRecSettings)
        Dim dic As New Dictionary(Of String, clsGXBankRecSettings)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Dim obj As clsGXBankRecSettings
        Try
            While rdr.Read
                obj = MapToObject(rdr)
                ' Dictionary.Add throws ArgumentException if two rows give the same GetListKey;
                ' Finally still closes the reader.
                dic.Add(obj.GetListKey(), obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return dic
    End Function
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBankRecSettings)
        Return GetDictionary(String.Empty, String.Empty)
    End Function
    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function
    ''' <summary>
    ''' An empty key returns Nothing without a query. The loop overwrites obj on each row, so the
    ''' last row read is returned, and Nothing when no row matches.
    ''' </summary>
    Public Shared Function GetByKey(strBankRecSettingID As String) As clsGXBankRecSettings
        Dim obj As clsGXBankRecSettings = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        If strBankRecSettingID = String.Empty Then
            Return Nothing
        End If
        strWhere = "[BankRecSettingID] = " + DbString(strBankRecSettingID)
        rdr = GetDataReader(strWhere, String.Empty)
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function
    ''' <summary>
    ''' Returns the last matching row read, or Nothing when no row has this BankAccountID; this
    ''' lookup formats the value with DbString.
    ''' </summary>
    Public Shared Function GetByBankAccountID(strBankAccountID As String) As clsGXBankRecSettings
        Dim obj As clsGXBankRecSettings = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        strWhere = "[BankAccountID] = " + DbString(strBankAccountID)
        rdr = GetDataReader(strWhere, String.Empty)
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function
    ''' <summary>
    ''' Looks up by RowID instead of BankRecSettingID, with the same last-row-wins loop as GetByKey.
    ''' </summary>
    Public Shared Function GetByRowID(strRowID As String) As clsGXBankRecSettings
        Dim obj As clsGXBankRecSettings = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        strWhere = "[RowID] = " + DbString(strRowID)
        rdr = GetDataReader(strWhere, String.Empty)
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function
    Private Shared Function DeleteByKey(strBankRecSettingID As String) As Integer
        Dim intResult As Integer
		Dim strSql As String = "DELETE FROM [BankRecSettings] WHERE "
        strSql = strSql + "[BankRecSettingID] = " + DbString(strBankRecSettingID)
        intResult = glbConnections.Connection.Execute(strSql)
        Return intResult
    End Function
    ''' <summary>
    ''' Deletes by the object's BankRecSettingID only; the other fields of obj play no part.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXBankRecSettings) As Integer
        Return DeleteByKey(obj.BankRecSettingID)
    End Function
    ''' <summary>
    ''' Loads every matching row first, then deletes each one by key and adds each Execute result to
    ''' the function's implicit return variable, which starts at 0. Three matches each returning 1
    ''' give 3, and no matches give 0.
    ''' </summary>
    Public Shared Function DeleteWhere(strWhere As String) As Integer
        Dim objs As List(Of clsGXBankRecSettings) = GetList(strWhere, String.Empty)
        Dim obj As clsGXBankRecSettings
        For Each obj In objs
            DeleteWhere += Delete(obj)
        Next
        Return DeleteWhere
    End Function
    ''' <summary>
    ''' An empty filter makes GetList return every row, so the rows are deleted one statement at a
    ''' time.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere(String.Empty)
    End Function
    Public Shared Function CountByBankAccountID(strBankAccountID As String) As Integer
        Return glbConnections.Connection.Count("[BankRecSettings]", "[BankAccountID] = " + DbStringFK(strBankAccountID))
    End Function
    Public Shared Function GetListByBankAccountID(strBankAccountID As String) As List(Of clsGXBankRecSettings)
        Return GetList("[BankAccountID] = " + DbStringFK(strBankAccountID), String.Empty)
    End Function
    Public Shared Function GetDictionaryByBankAccountID(strBankAccountID As String) As Dictionary(Of String, clsGXBankRecSettings)
        Return GetDictionary("[BankAccountID] = " + DbStringFK(strBankAccountID), String.Empty)
    End Function
    Public Shared Function DeleteByBankAccountID(strBankAccountID As String) As Integer
        Return DeleteWhere("[BankAccountID] = " + DbStringFK(strBankAccountID))
    End Function
#End Region
End Class
End Namespace
