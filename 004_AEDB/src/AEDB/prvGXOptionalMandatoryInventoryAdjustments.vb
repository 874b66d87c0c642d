' Reads and writes rows of the OptionalMandatoryInventoryAdjustments table, which holds an
' optional and a mandatory adjustment amount together with a FiscalYearID. It builds SQL text for
' the shared Connection and maps result rows onto clsGXOptionalMandatoryInventoryAdjustments
' objects. All reads go through GetSelectString and GetDataReader, and MapToObject reads columns
' by position, so the SELECT column list and the mapping ordinals must change together. Updates
' and single-row deletes locate the row by OptionalMandatoryInventoryAdjustmentID, while the FK
' region filters, counts, lists and deletes by FiscalYearID.
Imports AEDB.glbConnections
Imports AEDB.utlData

Namespace AEDB

' Class:    prvGXOptionalMandatoryInventoryAdjustments
' Parent:   clsGXOptionalMandatoryInventoryAdjustments
' Summary:  Table data access class
Friend Class prvGXOptionalMandatoryInventoryAdjustments

    ''' <summary>
    ''' Fills any empty key from Connection.GetGuid, then runs one INSERT and returns Execute's
    ''' result, which QuickInsert counts as success when it is above zero.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXOptionalMandatoryInventoryAdjustments) As _
        Int32

        ' Get the next rowid
        If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid

        ' Each empty key gets its own GetGuid call, and the object is changed in place, so after
        ' the call the caller holds the keys that were written.
        If obj.OptionalMandatoryInventoryAdjustmentID = String.Empty Then obj.OptionalMandatoryInventoryAdjustmentID = Connection.GetGuid

        Dim strSQL As String = "INSERT INTO [OptionalMandatoryInventoryAdjustments] ("
        strSQL += "[RowID],"
        strSQL += "[OptionalMandatoryInventoryAdjustmentID],"
        strSQL += "[FiscalYearID],"
        strSQL += "[OptionalInventoryAdjustmentAmount],"
        strSQL += "[MandatoryInventoryAdjustmentAmount]) VALUES ("
        strSQL += DbString(obj.RowID) & ","
        strSQL += DbString(obj.OptionalMandatoryInventoryAdjustmentID) & ","
        ' FiscalYearID goes through DbStringFK rather than DbString, the same formatter that
        ' Update and the FK region use for this column.
        strSQL += DbStringFK(obj.FiscalYearID) & ","
        strSQL += DbString(obj.OptionalInventoryAdjustmentAmount) & ","
        strSQL += DbString(obj.MandatoryInventoryAdjustmentAmount) & ");"

        Dim intReturn As Int32 = Connection.Execute(strSQL)

        Return intReturn

    End Function

    ''' <summary>
    ''' Rewrites FiscalYearID and both amounts. RowID and OptionalMandatoryInventoryAdjustmentID are
    ''' left as they are, because the latter is what the WHERE clause matches on.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXOptionalMandatoryInventoryAdjustments) As _
        Int32

        Dim strSQL As String = "UPDATE [OptionalMandatoryInventoryAdjustments] SET "
        strSQL += "[FiscalYearID] = " & DbStringFK(obj.FiscalYearID) & ","
        strSQL += "[OptionalInventoryAdjustmentAmount] = " & DbString(obj.OptionalInventoryAdjustmentAmount) & ","
        strSQL += "[MandatoryInventoryAdjustmentAmount] = " & DbString(obj.MandatoryInventoryAdjustmentAmount)
        ' We only update using the primary key
        strSQL += GetPkWhereClause(obj)
        Dim intReturn As Int32 = Connection.Execute(strSQL)
        Return intReturn

    End Function

    ''' <summary>
    ''' Builds the plain SELECT, then Substring(7) drops its seven-character "SELECT " prefix so TOP
    ''' can be inserted. For example, "SELECT [RowID], ..." becomes "SELECT TOP(n) [RowID], ...".
    ''' Any change to how the base string starts breaks this.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, _
    ByVal intRows As Integer) As String

        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        ' Append the top sections
        strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)

        Return strSQL

    End Function

    ''' <summary>
    ''' strWhere and strOrderBy are appended as raw SQL after WHERE and ORDER BY. Empty or Nothing
    ''' values add nothing because Len gives 0, which is how the All methods select every row.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSQL As String = "SELECT "
        strSQL += "[RowID], [OptionalMandatoryInventoryAdjustmentID], [FiscalYearID], [OptionalInventoryAdjustmentAmount], [MandatoryInventoryAdjustmentAmount] "
        strSQL += "FROM [OptionalMandatoryInventoryAdjustments]"
        If Len(strWhere) > 0 Then strSQL += " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL += " ORDER BY " & strOrderBy
        Return strSQL

    End Function

    ''' <summary>
    ''' Counts rows with the given ID and reports true for one or more, without loading any row.
    ''' </summary>
    Public Shared Function Exists(ByVal strOptionalMandatoryInventoryAdjustmentID As String) As Boolean

        Dim strWhere As String = String.Empty

        strWhere = "[OptionalMandatoryInventoryAdjustmentID] = " & DbString(strOptionalMandatoryInventoryAdjustmentID)

        Return (Count(strWhere) > 0)

    End Function

    Public Shared Function Count(ByVal strWhere As String) As Int32

        Return Connection.Count("[OptionalMandatoryInventoryAdjustments]", strWhere)

    End Function

    ''' <summary>
    ''' Starts with a space so it can follow the last SET assignment in Update directly.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXOptionalMandatoryInventoryAdjustments) As String

        Dim strSQL As String = " WHERE "

        strSQL += "[OptionalMandatoryInventoryAdjustmentID] = " & DbString(obj.OptionalMandatoryInventoryAdjustmentID)

        Return strSQL

    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) _
        As clsDbReader

        Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, _
    ByVal intRows As Integer) As clsDbReader

        Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

        Return Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function

    ''' <summary>
    ''' Ordinals 0 to 4 match the order of the columns in GetSelectString; moving a column there
    ''' without changing these maps values into the wrong properties.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXOptionalMandatoryInventoryAdjustments

        Dim obj As New clsGXOptionalMandatoryInventoryAdjustments
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.OptionalMandatoryInventoryAdjustmentID, 1)
            rdr.MapValue(.FiscalYearID, 2)
            rdr.MapValue(.OptionalInventoryAdjustmentAmount, 3)
            rdr.MapValue(.MandatoryInventoryAdjustmentAmount, 4)
        End With
        Return obj

    End Function

    ''' <summary>
    ''' Yields Nothing both when IsValidForInsertUpdateGen fails and when Insert reports zero or
    ''' fewer rows. On success, the same object comes back holding any generated keys.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXOptionalMandatoryInventoryAdjustments) As clsGXOptionalMandatoryInventoryAdjustments
        ' Checks if the object passed in is valid before doing an insert
        ' Returns the object with new values on success, NULL on failure

        If Not obj.IsValidForInsertUpdateGen Then
            ' Validation problems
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
    ''' Keys are each object's GetListKey value, and Hashtable.Add throws if two rows produce the
    ''' same key.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim hash As New Hashtable
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            Dim obj As clsGXOptionalMandatoryInventoryAdjustments = MapToObject(rdr)
            hash.Add(obj.GetListKey(), obj)
        End While
        rdr.Close()
        Return hash

    End Function

    ''' <summary>
    ''' Items keep the reader's row order, which is fixed only when strOrderBy is supplied.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim arr As New ArrayList
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            Dim obj As clsGXOptionalMandatoryInventoryAdjustments = MapToObject(rdr)
            arr.Add(obj)
        End While
        rdr.Close()
        Return arr

    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXOptionalMandatoryInventoryAdjustments)

        Dim lst As New List(Of clsGXOptionalMandatoryInventoryAdjustments)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            lst.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return lst

    End Function

    ''' <summary>
    ''' Same as GetList, limited to intRows rows by the TOP form of the select.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, _
	ByVal intRows As Integer) As List(Of clsGXOptionalMandatoryInventoryAdjustments)

        Dim lst As New List(Of clsGXOptionalMandatoryInventoryAdjustments)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read()
            lst.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return lst

    End Function

    Public Shared Function GetListAll() As List(Of clsGXOptionalMandatoryInventoryAdjustments)

        Return GetList("", "")

    End Function

    ''' <summary>
    ''' Dictionary.Add throws when two rows share a GetListKey value, so that key must be distinct
    ''' across the selected rows.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXOptionalMandatoryInventoryAdjustments)

        Dim dct As New Dictionary(Of String, clsGXOptionalMandatoryInventoryAdjustments)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            Dim obj As clsGXOptionalMandatoryInventoryAdjustments = MapToObject(rdr)
            dct.Add(obj.GetListKey(), obj)
        End While
        rdr.Close()
        Return dct

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXOptionalMandatoryInventoryAdjustments)

        Return GetDictionary("", "")

    End Function

    Public Shared Function CountAll() As Int32

        Return Count("")

    End Function

    ''' <summary>
    ''' Returns Nothing straight away for an empty ID. Otherwise the loop keeps the last row read,
    ''' and no match leaves the result as Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strOptionalMandatoryInventoryAdjustmentID As String) As clsGXOptionalMandatoryInventoryAdjustments

        Dim obj As clsGXOptionalMandatoryInventoryAdjustments = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strOptionalMandatoryInventoryAdjustmentID = String.Empty Then
            Return Nothing
        End If

        ' OptionalMandatoryInventoryAdjustmentID
        strWhere = "[OptionalMandatoryInventoryAdjustmentID] = " & DbString(strOptionalMandatoryInventoryAdjustmentID)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read()
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj

    End Function

    ''' <summary>
    ''' Looks up by FiscalYearID and returns one object. If several rows share that FiscalYearID,
    ''' the last row read is returned, whereas GetListByFiscalYearID returns them all. There is no
    ''' empty check, so an empty ID still runs a query.
    ''' </summary>
    Public Shared Function GetByFiscalYearID(ByVal strFiscalYearID As String) As clsGXOptionalMandatoryInventoryAdjustments

        Dim obj As clsGXOptionalMandatoryInventoryAdjustments = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        ' FiscalYearID
        strWhere = "[FiscalYearID] = " & DbString(strFiscalYearID)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read()
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj

    End Function

    ''' <summary>
    ''' There is no empty check here, so an empty RowID still runs a query; no matching row gives
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXOptionalMandatoryInventoryAdjustments

        Dim obj As clsGXOptionalMandatoryInventoryAdjustments = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        ' RowID (Unique Key) (Primary Key)
        strWhere = "[RowID] = " & DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read()
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj

    End Function

    Private Shared Function DeleteByKey(ByVal strOptionalMandatoryInventoryAdjustmentID As String) As Int32

        Dim strSQL As String = "DELETE FROM [OptionalMandatoryInventoryAdjustments] WHERE "
        strSQL += "[OptionalMandatoryInventoryAdjustmentID] = " & DbString(strOptionalMandatoryInventoryAdjustmentID)
        Dim intAffectedRows As Int32 = Connection.Execute(strSQL)

        Return intAffectedRows

    End Function

    ''' <summary>
    ''' Deletes just this row by its ID. No other table is touched, and the result is DeleteByKey's
    ''' count.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXOptionalMandatoryInventoryAdjustments) As _
        Int32

        Dim rtn As Int32 = DeleteByKey(obj.OptionalMandatoryInventoryAdjustmentID)

        Return rtn

    End Function

    ''' <summary>
    ''' Loads the matching rows and deletes them one by one through Delete, adding up the results;
    ''' for example, two matches each returning 1 give 2. An empty strWhere matches all rows, which
    ''' DeleteAll relies on.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Int32

        Dim intCount As Int32
        For Each obj As clsGXOptionalMandatoryInventoryAdjustments In GetList(strWhere, "")
            intCount += Delete(obj)
        Next
        Return intCount
    End Function

    Public Shared Function DeleteAll() As Int32

        Return DeleteWhere("")

    End Function

#Region "FK methods"

    ''' <summary>
    ''' Counts directly through Connection.Count with the FK-formatted ID, rather than going through
    ''' Count.
    ''' </summary>
    Public Shared Function CountByFiscalYearID(ByVal strFiscalYearID As String) As Int32

        Return Connection.Count("[OptionalMandatoryInventoryAdjustments]", "[FiscalYearID] = " & DbStringFK(strFiscalYearID))
    End Function

    ''' <summary>
    ''' The filter uses DbStringFK, matching how Insert and Update write FiscalYearID.
    ''' </summary>
    Public Shared Function GetListByFiscalYearID(ByVal strFiscalYearID As String) As _
        List(Of clsGXOptionalMandatoryInventoryAdjustments)

        Return GetList("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")
    End Function

    Public Shared Function GetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As _
        Dictionary(Of String, clsGXOptionalMandatoryInventoryAdjustments)

        Return GetDictionary("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")
    End Function

    ''' <summary>
    ''' Goes through DeleteWhere, so matching rows are first loaded and then deleted one at a time
    ''' rather than by a single DELETE statement.
    ''' </summary>
    Public Shared Function DeleteByFiscalYearID(ByVal strFiscalYearID As String) As Int32

        Return DeleteWhere("[FiscalYearID] = " & DbStringFK(strFiscalYearID))

    End Function

#End Region

End Class

End Namespace
