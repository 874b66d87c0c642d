' Reads and writes rows of the TaxRemittances table for clsGXTaxRemittances objects by building
' SQL text and passing it to Connection. Every read path goes through GetSelectString, which fixes
' the column order that MapToObject relies on when it copies reader columns 0 to 6 into a new
' object. The list, table and single-row getters loop the reader through MapToObject and then
' close it. Writes locate a row by TaxRemittanceID alone through GetPkWhereClause or DeleteByKey,
' while RowID is only a second lookup path. The final group answers remittance-type questions such
' as the latest stop date or number, optionally limited to the current fiscal year's dates.
Namespace AEDB
Class prvGXTaxRemittances

    ''' <summary>
    ''' Fills missing identifiers before building the statement, so the object passed in carries the
    ''' values that were written. VB's = treats Nothing as equal to String.Empty, so an unset ID
    ''' gets a new GUID as well as an empty one. The Connection.Execute result is returned
    ''' unchanged, and QuickInsert reads a value above zero as success.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXTaxRemittances) As Integer

        Dim intReturn As Integer
        Dim strSQL As String

        If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid()
        If obj.TaxRemittanceID = String.Empty Then obj.TaxRemittanceID = Connection.GetGuid()

        strSQL = "INSERT INTO [TaxRemittances] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[TaxRemittanceID],"
        strSQL = strSQL & "[TaxRemittanceNumber],"
        strSQL = strSQL & "[StartDate],"
        strSQL = strSQL & "[StopDate],"
        strSQL = strSQL & "[RemittanceType],"
        strSQL = strSQL & "[TransactionID]) VALUES ("
        strSQL = strSQL & DbString(obj.RowID) & ","
        strSQL = strSQL & DbString(obj.TaxRemittanceID) & ","
        strSQL = strSQL & DbString(obj.TaxRemittanceNumber) & ","
        strSQL = strSQL & DbString(obj.StartDate) & ","
        strSQL = strSQL & DbString(obj.StopDate) & ","
        strSQL = strSQL & DbString(obj.RemittanceType) & ","
        ' TransactionID, the only foreign key column here, is formatted with DbStringFK, while
        ' every other value goes through DbString.
        strSQL = strSQL & DbStringFK(obj.TransactionID) & ");"

        intReturn = Connection.Execute(strSQL)
        Return intReturn

    End Function

    ''' <summary>
    ''' Rewrites every column except RowID and TaxRemittanceID. The row is found by the object's
    ''' TaxRemittanceID, so changing that property before the call makes the statement target a
    ''' different row. No GUID is generated here.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXTaxRemittances) As Integer

        Dim intReturn As Integer
        Dim strSQL As String

        strSQL = "UPDATE [TaxRemittances] SET "
        strSQL = strSQL & "[TaxRemittanceNumber] = " & DbString(obj.TaxRemittanceNumber) & ","
        strSQL = strSQL & "[StartDate] = " & DbString(obj.StartDate) & ","
        strSQL = strSQL & "[StopDate] = " & DbString(obj.StopDate) & ","
        strSQL = strSQL & "[RemittanceType] = " & DbString(obj.RemittanceType) & ","
        strSQL = strSQL & "[TransactionID] = " & DbStringFK(obj.TransactionID)
        strSQL = strSQL & GetPkWhereClause(obj)

        intReturn = Connection.Execute(strSQL)
        Return intReturn

    End Function

    ''' <summary>
    ''' Builds the normal SELECT and splices a row limit after the keyword. Substring(7) drops
    ''' exactly the seven characters "SELECT " that the other overload always starts with. With
    ''' intRows 10, "SELECT [RowID], ..." becomes "SELECT TOP(" plus DbString(10) plus ") [RowID],
    ''' ...". Changing the leading text of the two-argument overload would break this offset.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, _
                                            ByVal strOrderBy As String, _
                                            ByVal intRows As Integer) As String

        Dim strSQL As String

        strSQL = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL

    End Function

    ''' <summary>
    ''' Column order here must match the indexes used in MapToObject. Where and order-by text are
    ''' inserted verbatim and left out when empty, so an empty filter selects every row.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, _
                                            ByVal strOrderBy As String) As String

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "[RowID], [TaxRemittanceID], [TaxRemittanceNumber], [StartDate], [StopDate], [RemittanceType], [TransactionID] "
        strSQL = strSQL & "FROM [TaxRemittances]"

        If Len(strWhere) > 0 Then strSQL = strSQL & " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL = strSQL & " ORDER BY " & strOrderBy
        Return strSQL

    End Function

    ''' <summary>
    ''' True when at least one row has the given TaxRemittanceID; it counts rows rather than loading
    ''' one.
    ''' </summary>
    Public Shared Function Exists(ByVal strTaxRemittanceID As String) As Boolean

        Dim strWhere As String

        strWhere = String.Empty
        strWhere = "[TaxRemittanceID] = " & DbString(strTaxRemittanceID)
        Return (Count(strWhere) > 0)

    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return Connection.Count("[TaxRemittances]", strWhere)
    End Function

    ''' <summary>
    ''' Only TaxRemittanceID identifies a row for Update; the leading space lets the clause be
    ''' appended directly after the last SET value.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXTaxRemittances) As String

        Dim strPK As String = " WHERE "
        strPK = strPK & "[TaxRemittanceID] = " & DbString(obj.TaxRemittanceID)
        Return strPK

    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, _
                                         ByVal strOrderBy As String) As clsDbReader

        Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, _
                                         ByVal strOrderBy As String, _
                                         ByVal intRows As Integer) As clsDbReader

        Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Indexes 0 to 6 follow the column list in GetSelectString, so the reader must come from one
    ''' of this class's GetDataReader overloads. Each call builds a fresh object from the current
    ''' row.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXTaxRemittances

        Dim obj As New clsGXTaxRemittances
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.TaxRemittanceID, 1)
            rdr.MapValue(.TaxRemittanceNumber, 2)
            rdr.MapValue(.StartDate, 3)
            rdr.MapValue(.StopDate, 4)
            rdr.MapValue(.RemittanceType, 5)
            rdr.MapValue(.TransactionID, 6)
        End With
        Return obj

    End Function

    ''' <summary>
    ''' Returns the same object on success and Nothing when the object's own validation fails or
    ''' Insert reports zero, so callers test for Nothing rather than reading a status code.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXTaxRemittances) As clsGXTaxRemittances

        If Not obj.IsValidForInsertUpdateGen() Then Return Nothing
        If Insert(obj) > 0 Then Return obj
        Return Nothing

    End Function

    ''' <summary>
    ''' Keys entries by each object's GetListKey. Hashtable.Add throws on a repeated key, and the
    ''' Finally block still closes the reader in that case.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim objList As New Hashtable
        Dim obj As clsGXTaxRemittances

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read
                obj = MapToObject(rdr:=rdr)
                objList.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try
        Return objList

    End Function

    ''' <summary>
    ''' Same query as GetList, but returns an untyped ArrayList in reader order.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim arrlist As New ArrayList
        Dim obj As clsGXTaxRemittances

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr:=rdr)
            arrlist.Add(obj)
        Loop
        rdr.Close()
        Return arrlist

    End Function

    Public Overloads Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXTaxRemittances)

        Dim objList As New List(Of clsGXTaxRemittances)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            objList.Add(MapToObject(rdr:=rdr))
        Loop
        rdr.Close()
        Return objList

    End Function

    ''' <summary>
    ''' The row limit is applied in SQL through the three-argument GetSelectString, so rows are
    ''' ordered by strOrderBy before the limit takes effect.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, _
                                      ByVal strOrderBy As String, _
                                      ByVal intRows As Integer) As List(Of clsGXTaxRemittances)

        Dim objList As New List(Of clsGXTaxRemittances)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            objList.Add(MapToObject(rdr:=rdr))
        Loop
        rdr.Close()
        Return objList

    End Function

    Public Shared Function GetListAll() As List(Of clsGXTaxRemittances)
        Return GetList("", "")
    End Function

    ''' <summary>
    ''' A typed version of GetHashTable. Dictionary.Add throws on a duplicate GetListKey, and the
    ''' Finally block closes the reader either way.
    ''' </summary>
    Public Overloads Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXTaxRemittances)

        Dim objList As New Dictionary(Of String, clsGXTaxRemittances)
        Dim obj As clsGXTaxRemittances
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            Do While rdr.Read
                obj = MapToObject(rdr:=rdr)
                objList.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try
        Return objList

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXTaxRemittances)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' Returns Nothing without querying when the key is empty, and Nothing when no row matches. The
    ''' loop keeps the last row read, so if several rows shared a TaxRemittanceID the final one in
    ''' reader order would be returned.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strTaxRemittanceID As String) As clsGXTaxRemittances

        Dim obj As clsGXTaxRemittances = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strTaxRemittanceID = String.Empty Then Return Nothing

        strWhere = "[TaxRemittanceID] = " & DbString(strTaxRemittanceID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        Return obj

    End Function

    ''' <summary>
    ''' Unlike GetByKey there is no empty-string guard, so an empty RowID still runs a query. The
    ''' last matching row wins, and Nothing means no match.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXTaxRemittances

        Dim obj As clsGXTaxRemittances = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[RowID] = " & DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()
        Return obj

    End Function

    ''' <summary>
    ''' Deletes by TaxRemittanceID only and returns the result of Connection.Execute.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strTaxRemittanceID As String) As Integer

        Dim strSQL As String
        Dim intReturn As Integer

        strSQL = "DELETE FROM [TaxRemittances] WHERE "
        strSQL = strSQL & "[TaxRemittanceID] = " & DbString(strTaxRemittanceID)

        intReturn = Connection.Execute(strSQL)
        Return intReturn

    End Function

    Public Shared Function Delete(ByRef obj As clsGXTaxRemittances) As Integer
        Return DeleteByKey(obj.TaxRemittanceID)
    End Function

    ''' <summary>
    ''' Loads the matching rows first, then deletes each one by its TaxRemittanceID and sums the
    ''' per-row results. An empty filter makes GetList return every row, which is how DeleteAll
    ''' clears the table. A filter that matches nothing returns 0.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim obj As clsGXTaxRemittances
        Dim intCounter As Integer

        For Each obj In GetList(strWhere, "")
            intCounter = intCounter + Delete(obj)
        Next
        Return intCounter

    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    '** These functions may be useful for handling special types of queries and
    '** updates based upon the table's relationships. They are meant to be
    '** manually edited to suit the particular situation.

    Public Shared Function CountByTransactionID(ByVal strTransactionID As String) As Integer
        ' This and the next three functions filter on TransactionID formatted with DbStringFK, the
        ' same helper Insert uses for that column. DeleteByTransactionID goes through DeleteWhere
        ' and so removes rows one at a time.
        Return Connection.Count("[TaxRemittances]", "[TransactionID] = " & DbStringFK(strTransactionID))
    End Function

    Public Shared Function GetListByTransactionID(ByVal strTransactionID As String) As List(Of clsGXTaxRemittances)
        Return GetList("[TransactionID] = " & DbStringFK(strTransactionID), "")
    End Function

    Public Shared Function GetDictionaryByTransactionID(ByVal strTransactionID As String) As Dictionary(Of String, clsGXTaxRemittances)
        Return GetDictionary("[TransactionID] = " & DbStringFK(strTransactionID), "")
    End Function

    Public Shared Function DeleteByTransactionID(ByVal strTransactionID As String) As Integer
        Return DeleteWhere("[TransactionID] = " & DbStringFK(strTransactionID))
    End Function

    ''' <summary>
    ''' Filters on RemittanceType using the integer tax type and sorts by TaxRemittanceNumber and
    ''' then StartDate, so a number repeated across periods comes out in date order.
    ''' </summary>
    Public Shared Function GetListTaxReturnNos(ByVal intTaxType As Integer) As List(Of clsGXTaxRemittances)
        Return GetList("RemittanceType = " & DbString(intTaxType), "TaxRemittanceNumber, StartDate")
    End Function

    ''' <summary>
    ''' Takes the latest StopDate among remittances of the given type that lie wholly inside the
    ''' current fiscal year. A row that starts before FiscalYearBegin or stops after FiscalYearEnd
    ''' is excluded even if it overlaps the year. GetCurrentFiscalYear is called once for each
    ''' bound.
    ''' </summary>
    Public Shared Function GetLastRemitDateCurrentFiscal(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType) As Date
        Dim strSql As String
        strSql = "SELECT MAX([StopDate]) " & _
                    "FROM [TaxRemittances] " & _
                    "WHERE [RemittanceType] = " & DbString(intTaxType) & _
                    " And [StartDate] >= " & DbString(mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearBegin) & _
                    " And [STOPDATE] <= " & DbString(mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearEnd)
        Return Connection.GetItemDateTime(strSql)
    End Function

    ''' <summary>
    ''' Uses the same date window as GetLastRemitDateCurrentFiscal, but returns the highest
    ''' TaxRemittanceNumber, read through GetItemInteger.
    ''' </summary>
    Public Shared Function GetLastRemitNumberCurrentFiscal(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType) As Integer
        Dim strSql As String
        strSql = "SELECT MAX([TaxRemittanceNumber]) " & _
                    "FROM [TaxRemittances] " & _
                    "WHERE [RemittanceType] = " & DbString(intTaxType) & _
                    " And [StartDate] >= " & DbString(mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearBegin) & _
                    " And [STOPDATE] <= " & DbString(mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearEnd)
        Return Connection.GetItemInteger(strSql)
    End Function

    ''' <summary>
    ''' Has no fiscal-year limit and returns the latest StopDate of the given type over the whole
    ''' table.
    ''' </summary>
    Public Shared Function GetLastRemitDate(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType) As Date
        Return Connection.GetItemDateTime("SELECT MAX([StopDate]) FROM [TaxRemittances] WHERE [RemittanceType] = " & DbString(intTaxType))
    End Function

End Class
End Namespace
