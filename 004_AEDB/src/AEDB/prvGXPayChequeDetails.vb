' Reads and writes rows of the PayChequeDetails table for clsGXPayChequeDetails objects by
' building SQL text and handing it to the shared glbConnections.Connection. Every read path goes
' through GetSelectString, then GetDataReader, then MapToObject, so a column added to the table
' must be added to the SELECT list, the INSERT and UPDATE statements and the mapping together; the
' import of clsGXPayChequeDetails is what lets menmFields be named unqualified. Deletes go row by
' row through DeleteByKey, and the foreign-key helpers are thin wrappers that pass a one-column
' filter into the generic Count, GetList, GetDictionary and DeleteWhere. The WCB and year-to-date
' queries join PayCheques, Employees, PayTypes and Benefits for reporting.
Imports AEDB.clsGXPayChequeDetails

Namespace AEDB
''' <summary>
''' Holds no state; every member is Shared and works only through its arguments and the connection
''' in glbConnections, so callers use it without an instance.
''' </summary>
Friend Class prvGXPayChequeDetails

    ''' <summary>
    ''' Fills in RowID and PayChequeDetailID with new GUIDs from the connection when they are empty,
    ''' so the caller's object carries the keys that were stored and can be passed straight to
    ''' Update or Delete afterwards. Returns the count Execute reports, which QuickInsert treats as
    ''' success when it is above zero.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXPayChequeDetails) As Integer

        Dim intRows As Integer
        Dim strSQL As String

        ' Each key is generated on its own, so a new record gets two different GUIDs; a key the
        ' caller already set is kept as is.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
        If obj.PayChequeDetailID = String.Empty Then obj.PayChequeDetailID = glbConnections.Connection.GetGuid

        ' The column list and the VALUES list below must stay in the same order, since values are
        ' matched to columns by position.
        strSQL = "INSERT INTO [PayChequeDetails] ("
        strSQL += "[RowID],"
        strSQL += "[PayChequeDetailID],"
        strSQL += "[PayChequeID],"
        strSQL += "[DetailType],"
        strSQL += "[PayTypeID],"
        strSQL += "[BenefitID],"
        strSQL += "[DeductionID],"
        strSQL += "[Quantity],"
        strSQL += "[Rate],"
        strSQL += "[Amount],"
        strSQL += "[EmployerDeductionAmount],"
        strSQL += "[NonCashBenefit],"
        strSQL += "[PayrollRemittanceID]) VALUES ("
        strSQL += utlData.DbString(obj.RowID) + ","
        strSQL += utlData.DbString(obj.PayChequeDetailID) + ","
        ' Foreign-key columns go through DbStringFK while plain values use DbString, and the same
        ' split is kept in Update and in every By...ID filter further down.
        strSQL += utlData.DbStringFK(obj.PayChequeID) + ","
        strSQL += utlData.DbString(obj.DetailType) + ","
        strSQL += utlData.DbStringFK(obj.PayTypeID) + ","
        strSQL += utlData.DbStringFK(obj.BenefitID) + ","
        strSQL += utlData.DbStringFK(obj.DeductionID) + ","
        strSQL += utlData.DbString(obj.Quantity) + ","
        strSQL += utlData.DbString(obj.Rate) + ","
        strSQL += utlData.DbString(obj.Amount) + ","
        strSQL += utlData.DbString(obj.EmployerDeductionAmount) + ","
        strSQL += utlData.DbString(obj.NonCashBenefit) + ","
        strSQL += utlData.DbStringFK(obj.PayrollRemittanceID) + ");"

        intRows = glbConnections.Connection.Execute(strSQL)
        Return intRows

    End Function

    ''' <summary>
    ''' Rewrites every column except RowID and PayChequeDetailID, locating the row by
    ''' PayChequeDetailID alone, so the keys cannot be changed through this method and an object
    ''' whose PayChequeDetailID is not in the table updates nothing.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXPayChequeDetails) As Integer

        Dim intRows As Integer
        Dim strSQL As String

        strSQL = "UPDATE [PayChequeDetails] SET "
        strSQL += "[PayChequeID] = " + utlData.DbStringFK(obj.PayChequeID) + ","
        strSQL += "[DetailType] = " + utlData.DbString(obj.DetailType) + ","
        strSQL += "[PayTypeID] = " + utlData.DbStringFK(obj.PayTypeID) + ","
        strSQL += "[BenefitID] = " + utlData.DbStringFK(obj.BenefitID) + ","
        strSQL += "[DeductionID] = " + utlData.DbStringFK(obj.DeductionID) + ","
        strSQL += "[Quantity] = " + utlData.DbString(obj.Quantity) + ","
        strSQL += "[Rate] = " + utlData.DbString(obj.Rate) + ","
        strSQL += "[Amount] = " + utlData.DbString(obj.Amount) + ","
        strSQL += "[EmployerDeductionAmount] = " + utlData.DbString(obj.EmployerDeductionAmount) + ","
        strSQL += "[NonCashBenefit] = " + utlData.DbString(obj.NonCashBenefit) + ","
        strSQL += "[PayrollRemittanceID] = " + utlData.DbStringFK(obj.PayrollRemittanceID)

        ' GetPkWhereClause starts with a space, which is what separates the last SET assignment
        ' from WHERE.
        strSQL += GetPkWhereClause(obj)

        intRows = glbConnections.Connection.Execute(strSQL)
        Return intRows

    End Function

    ''' <summary>
    ''' Builds the plain SELECT and then swaps its leading keyword for a TOP clause, so the row
    ''' limit applies after the same WHERE and ORDER BY as the unlimited form.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As String

        Dim strSQL As String

        strSQL = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops the seven characters of "SELECT " that the two-argument overload
        ' starts with; for intRows 5, "SELECT [RowID], ..." becomes "SELECT TOP(" plus the
        ' formatted 5 plus ") [RowID], ...". Changing the opening text of the other overload would
        ' break this cut.
        strSQL = "SELECT TOP(" + utlData.DbString(intRows) + ") " + strSQL.Substring(7)

        Return strSQL

    End Function

    ''' <summary>
    ''' strWhere and strOrderBy are inserted as raw SQL without the WHERE or ORDER BY keywords; an
    ''' empty string for either leaves that clause out, which is how the ...All methods fetch every
    ''' row.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSQL As String

        strSQL = "SELECT "
        ' A column added here also needs a matching line in MapToObject, Insert and Update.
        strSQL += "[RowID], [PayChequeDetailID], [PayChequeID], [DetailType], [PayTypeID], [BenefitID], [DeductionID], [Quantity], [Rate], [Amount], [EmployerDeductionAmount], [NonCashBenefit], [PayrollRemittanceID] "
        strSQL += "FROM [PayChequeDetails]"

        If Len(strWhere) > 0 Then
            strSQL += " WHERE " + strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSQL += " ORDER BY " + strOrderBy
        End If

        Return strSQL

    End Function

    ''' <summary>
    ''' Looks up by PayChequeDetailID only, through Count, so it tells whether the key is taken
    ''' without loading the row.
    ''' </summary>
    Public Shared Function Exists(ByVal strPayChequeDetailID As String) As Boolean

        Dim strWhere As String = String.Empty

        strWhere = "[PayChequeDetailID] = " + utlData.DbString(strPayChequeDetailID)

        Return Count(strWhere) > 0

    End Function

    ''' <summary>
    ''' Passes the filter, without the WHERE keyword, to the connection's Count for this table; an
    ''' empty filter counts every row, as CountAll relies on.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[PayChequeDetails]", strWhere)
    End Function

    ''' <summary>
    ''' Used by Update; it filters on PayChequeDetailID, not RowID, so PayChequeDetailID is the key
    ''' that identifies a row for writes.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXPayChequeDetails) As String

        Dim strWhere As String = " WHERE "

        strWhere += "[PayChequeDetailID] = " + utlData.DbString(obj.PayChequeDetailID)

        Return strWhere

    End Function

    ''' <summary>
    ''' Returns an open reader; the caller must Close it, as each list builder below does once its
    ''' loop ends.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Same as the two-argument form but limited to intRows rows through the TOP clause; GetTopList
    ''' is its caller here.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    ''' <summary>
    ''' Loads the full result into a DataSet instead of a reader, so nothing stays open after the
    ''' call.
    ''' </summary>
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Builds a new object for the reader's current row only, so it must be called after Read has
    ''' returned True and before the next Read. Each property is filled from the column that the
    ''' matching menmFields member names.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPayChequeDetails

        Dim obj As New clsGXPayChequeDetails

        rdr.MapValue(obj.RowID, menmFields.RowID)
        rdr.MapValue(obj.PayChequeDetailID, menmFields.PayChequeDetailID)
        rdr.MapValue(obj.PayChequeID, menmFields.PayChequeID)
        rdr.MapValue(obj.DetailType, menmFields.DetailType)
        rdr.MapValue(obj.PayTypeID, menmFields.PayTypeID)
        rdr.MapValue(obj.BenefitID, menmFields.BenefitID)
        rdr.MapValue(obj.DeductionID, menmFields.DeductionID)
        rdr.MapValue(obj.Quantity, menmFields.Quantity)
        rdr.MapValue(obj.Rate, menmFields.Rate)
        rdr.MapValue(obj.Amount, menmFields.Amount)
        rdr.MapValue(obj.EmployerDeductionAmount, menmFields.EmployerDeductionAmount)
        rdr.MapValue(obj.NonCashBenefit, menmFields.NonCashBenefit)
        rdr.MapValue(obj.PayrollRemittanceID, menmFields.PayrollRemittanceID)

        Return obj

    End Function

    ''' <summary>
    ''' Returns Nothing both when the object fails IsValidForInsertUpdateGen and when Insert reports
    ''' no rows; on success the same object comes back with any generated keys in place.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXPayChequeDetails) As clsGXPayChequeDetails

        If obj.IsValidForInsertUpdateGen = False Then Return Nothing
        If Insert(obj) > 0 Then Return obj

        Return Nothing

    End Function

    ''' <summary>
    ''' Keys come from GetListKey; Hashtable.Add throws on a duplicate key, so two rows with the
    ''' same list key stop the load with an exception.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim ht As New Hashtable
        Dim obj As clsGXPayChequeDetails
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read = True
            obj = MapToObject(rdr)
            ht.Add(obj.GetListKey, obj)
        Loop

        rdr.Close()

        Return ht

    End Function

    ''' <summary>
    ''' Keeps rows in reader order, duplicates included, unlike the keyed collections.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim ar As New ArrayList
        Dim obj As clsGXPayChequeDetails
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read = True
            obj = MapToObject(rdr)
            ar.Add(obj)
        Loop

        rdr.Close()

        Return ar

    End Function

    ''' <summary>
    ''' Typed counterpart of GetArrayList; the filtered By...ID, DeleteWhere and WCB methods all
    ''' build their results through here.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXPayChequeDetails)

        Dim col As New List(Of clsGXPayChequeDetails)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read = True
            col.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return col

    End Function

    ''' <summary>
    ''' Same loop as GetList but reads through the TOP-limited reader, so at most intRows objects
    ''' come back, ordered by strOrderBy.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As List(Of clsGXPayChequeDetails)

        Dim col As New List(Of clsGXPayChequeDetails)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        Do While rdr.Read = True
            col.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return col

    End Function

    Public Shared Function GetListAll() As List(Of clsGXPayChequeDetails)
        Return GetList(String.Empty, String.Empty)
    End Function

    ''' <summary>
    ''' Dictionary.Add throws on a repeated GetListKey, just as the Hashtable version does, so keys
    ''' must be unique within the filtered rows.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXPayChequeDetails)

        Dim dic As New Dictionary(Of String, clsGXPayChequeDetails)
        Dim obj As clsGXPayChequeDetails
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read = True
            obj = MapToObject(rdr)
            dic.Add(obj.GetListKey, obj)
        Loop

        rdr.Close()

        Return dic

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXPayChequeDetails)
        Return GetDictionary(String.Empty, String.Empty)
    End Function

    Public Shared Function CountAll() As Integer
        Return Count(String.Empty)
    End Function

    ''' <summary>
    ''' An empty key returns Nothing without touching the database; if no row matches, obj stays
    ''' Nothing, and if several matched the loop would keep the last one read.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strPayChequeDetailID As String) As clsGXPayChequeDetails

        Dim obj As clsGXPayChequeDetails = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strPayChequeDetailID = String.Empty Then Return Nothing

        strWhere = "[PayChequeDetailID] = " + utlData.DbString(strPayChequeDetailID)
        rdr = GetDataReader(strWhere, String.Empty)

        Do While rdr.Read = True
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj

    End Function

    ''' <summary>
    ''' Unlike GetByKey there is no early return for an empty RowID, so an empty string still runs a
    ''' query; the result is Nothing when no row matches.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXPayChequeDetails

        Dim obj As clsGXPayChequeDetails = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[RowID] = " + utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, String.Empty)

        Do While rdr.Read = True
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj

    End Function

    ''' <summary>
    ''' Private so deletes go through Delete or DeleteWhere; it removes the rows with this
    ''' PayChequeDetailID and returns the count from Execute.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strPayChequeDetailID As String) As Integer

        Dim strSQL As String

        strSQL = "DELETE FROM [PayChequeDetails] WHERE "
        strSQL += "[PayChequeDetailID] = " + utlData.DbString(strPayChequeDetailID)

        Return glbConnections.Connection.Execute(strSQL)

    End Function

    Public Shared Function Delete(ByRef obj As clsGXPayChequeDetails) As Integer
        Return DeleteByKey(obj.PayChequeDetailID)
    End Function

    ''' <summary>
    ''' Loads the matching rows first and deletes them one at a time by primary key, summing the
    ''' counts; for three matching rows each deleted once, the result is 3. An empty filter selects
    ''' every row, which is how DeleteAll empties the table.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim intCount As Integer
        Dim obj As clsGXPayChequeDetails

        For Each obj In GetList(strWhere, String.Empty)
            intCount += Delete(obj)
        Next

        Return intCount

    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere(String.Empty)
    End Function

    ''' <summary>
    ''' Counts in the database rather than loading rows; the same filter shape is reused by the
    ''' PayChequeID methods that follow and by the other By...ID groups.
    ''' </summary>
    Public Shared Function CountByPayChequeID(ByVal strPayChequeID As String) As Integer
        Return glbConnections.Connection.Count("[PayChequeDetails]", "[PayChequeID] = " + utlData.DbStringFK(strPayChequeID))
    End Function

    Public Shared Function GetListByPayChequeID(ByVal strPayChequeID As String) As List(Of clsGXPayChequeDetails)
        Return GetList("[PayChequeID] = " + utlData.DbStringFK(strPayChequeID), String.Empty)
    End Function

    Public Shared Function GetDictionaryByPayChequeID(ByVal strPayChequeID As String) As Dictionary(Of String, clsGXPayChequeDetails)
        Return GetDictionary("[PayChequeID] = " + utlData.DbStringFK(strPayChequeID), String.Empty)
    End Function

    ''' <summary>
    ''' Goes through DeleteWhere, so the rows are loaded and deleted one per statement, not in a
    ''' single DELETE.
    ''' </summary>
    Public Shared Function DeleteByPayChequeID(ByVal strPayChequeID As String) As Integer
        Return DeleteWhere("[PayChequeID] = " + utlData.DbStringFK(strPayChequeID))
    End Function

    Public Shared Function CountByPayTypeID(ByVal strPayTypeID As String) As Integer
        Return glbConnections.Connection.Count("[PayChequeDetails]", "[PayTypeID] = " + utlData.DbStringFK(strPayTypeID))
    End Function

    Public Shared Function GetListByPayTypeID(ByVal strPayTypeID As String) As List(Of clsGXPayChequeDetails)
        Return GetList("[PayTypeID] = " + utlData.DbStringFK(strPayTypeID), String.Empty)
    End Function

    Public Shared Function GetDictionaryByPayTypeID(ByVal strPayTypeID As String) As Dictionary(Of String, clsGXPayChequeDetails)
        Return GetDictionary("[PayTypeID] = " + utlData.DbStringFK(strPayTypeID), String.Empty)
    End Function

    Public Shared Function DeleteByPayTypeID(ByVal strPayTypeID As String) As Integer
        Return DeleteWhere("[PayTypeID] = " + utlData.DbStringFK(strPayTypeID))
    End Function

    Public Shared Function CountByBenefitID(ByVal strBenefitID As String) As Integer
        Return glbConnections.Connection.Count("[PayChequeDetails]", "[BenefitID] = " + utlData.DbStringFK(strBenefitID))
    End Function

    Public Shared Function GetListByBenefitID(ByVal strBenefitID As String) As List(Of clsGXPayChequeDetails)
        Return GetList("[BenefitID] = " + utlData.DbStringFK(strBenefitID), String.Empty)
    End Function

    Public Shared Function GetDictionaryByBenefitID(ByVal strBenefitID As String) As Dictionary(Of String, clsGXPayChequeDetails)
        Return GetDictionary("[BenefitID] = " + utlData.DbStringFK(strBenefitID), String.Empty)
    End Function

    Public Shared Function DeleteByBenefitID(ByVal strBenefitID As String) As Integer
        Return DeleteWhere("[BenefitID] = " + utlData.DbStringFK(strBenefitID))
    End Function

    Public Shared Function CountByDeductionID(ByVal strDeductionID As String) As Integer
        Return glbConnections.Connection.Count("[PayChequeDetails]", "[DeductionID] = " + utlData.DbStringFK(strDeductionID))
    End Function

    Public Shared Function GetListByDeductionID(ByVal strDeductionID As String) As List(Of clsGXPayChequeDetails)
        Return GetList("[DeductionID] = " + utlData.DbStringFK(strDeductionID), String.Empty)
    End Function

    Public Shared Function GetDictionaryByDeductionID(ByVal strDeductionID As String) As Dictionary(Of String, clsGXPayChequeDetails)
        Return GetDictionary("[DeductionID] = " + utlData.DbStringFK(strDeductionID), String.Empty)
    End Function

    Public Shared Function DeleteByDeductionID(ByVal strDeductionID As String) As Integer
        Return DeleteWhere("[DeductionID] = " + utlData.DbStringFK(strDeductionID))
    End Function

    Public Shared Function CountByPayrollRemittanceID(ByVal strPayrollRemittanceID As String) As Integer
        Return glbConnections.Connection.Count("[PayChequeDetails]", "[PayrollRemittanceID] = " + utlData.DbStringFK(strPayrollRemittanceID))
    End Function

    Public Shared Function GetListByPayrollRemittanceID(ByVal strPayrollRemittanceID As String) As List(Of clsGXPayChequeDetails)
        Return GetList("[PayrollRemittanceID] = " + utlData.DbStringFK(strPayrollRemittanceID), String.Empty)
    End Function

    Public Shared Function GetDictionaryByPayrollRemittanceID(ByVal strPayrollRemittanceID As String) As Dictionary(Of String, clsGXPayChequeDetails)
        Return GetDictionary("[PayrollRemittanceID] = " + utlData.DbStringFK(strPayrollRemittanceID), String.Empty)
    End Function

    Public Shared Function DeleteByPayrollRemittanceID(ByVal strPayrollRemittanceID As String) As Integer
        Return DeleteWhere("[PayrollRemittanceID] = " + utlData.DbStringFK(strPayrollRemittanceID))
    End Function

    ''' <summary>
    ''' Narrows one cheque's details to a single DetailType code, compared as text through DbString.
    ''' </summary>
    Public Shared Function GetListByPayChequeIDAndDetailType(strPayChequeID As String, strDetailType As String) As List(Of clsGXPayChequeDetails)
        Dim strWhere As String
        strWhere = "[PayChequeID] = " & utlData.DbStringFK(strPayChequeID)
        strWhere &= " AND [DetailType] = " & utlData.DbString(strDetailType)
        Return GetList(strWhere, String.Empty)
    End Function

    ''' <summary>
    ''' Keeps only the details of one cheque whose NonCashBenefit is False, so non-cash benefit
    ''' lines are left out of what is posted.
    ''' </summary>
    Public Shared Function GetListToPost(strPayChequeID As String) As List(Of clsGXPayChequeDetails)
        Dim sbWhere As New System.Text.StringBuilder
        sbWhere.Append("[PayChequeID] = " & utlData.DbStringFK(strPayChequeID))
        sbWhere.Append(" AND [NonCashBenefit] = " & utlData.DbString(False))
        Return GetList(sbWhere.ToString, String.Empty)
    End Function

    ''' <summary>
    ''' Gives, for each Employees.TaxTable value, the set of distinct cheque dates of posted cheques
    ''' that have no WCBPayrollRemittanceID, belong to employees with a WCBRate above zero, and hold
    ''' at least one WCB detail. A detail counts when its pay type or benefit is flagged WCB or its
    ''' DetailType is "V", the same test GetListUnremittedWCB applies per detail.
    ''' </summary>
    Public Shared Function GetWCBDatesUnremitted() As Dictionary(Of String, HashSet(Of Date))

        Dim result As New Dictionary(Of String, HashSet(Of Date))
        Dim strSelect As String
        Dim ds As DataSet
        Dim strTaxTable As String
        Dim dtmWCBPeriod As Date

        ' GROUP BY on both columns makes each pair unique and ORDER BY sorts them, so the loop
        ' only has to bucket dates under their tax table.
        strSelect = "SELECT [Employees].[TaxTable], [PayCheques].[ChequeDate]"
        strSelect &= " FROM [PayCheques] INNER JOIN [Employees] ON [PayCheques].[EmployeeID] = [Employees].[EmployeeID]"
        strSelect &= " WHERE [Employees].[WCBRate] > 0"
        strSelect &= " AND [Posted] = " & utlData.DbString(True)
        strSelect &= " AND [WCBPayrollRemittanceID] IS NULL"
        strSelect &= " AND [PayChequeID] IN (SELECT [PayChequeID] FROM [PayChequeDetails]"
        strSelect &= "     WHERE [PayTypeID] IN (SELECT [PayTypeID] FROM [PayTypes] WHERE [WCB] = " & utlData.DbString(True) & ")"
        strSelect &= "        OR [BenefitID] IN (SELECT [BenefitID] FROM [Benefits] WHERE [WCB] = " & utlData.DbString(True) & ")"
        strSelect &= "        OR [DetailType] = " & utlData.DbString("V") & ")"
        strSelect &= " GROUP BY [Employees].[TaxTable], [PayCheques].[ChequeDate]"
        strSelect &= " ORDER BY [Employees].[TaxTable], [PayCheques].[ChequeDate]"

        ds = glbConnections.Connection.GetDataset(strSelect)

        Try
            ' Column 0 is TaxTable and column 1 is ChequeDate, in SELECT order; rows (A, d1), (A,
            ' d2), (B, d1) give A with {d1, d2} and B with {d1}.
            For Each dr As DataRow In ds.Tables(0).Rows
                strTaxTable = CStr(dr(0))
                dtmWCBPeriod = CDate(dr(1))
                ' The set for a tax table is created on its first row so later rows for the same
                ' table add into it.
                If result.ContainsKey(strTaxTable) = False Then result.Add(strTaxTable, New HashSet(Of Date))
                result(strTaxTable).Add(dtmWCBPeriod)
            Next
        Finally
            ' Disposed in Finally so the DataSet is released even if a conversion in the loop
            ' throws.
            If Not ds Is Nothing Then ds.Dispose()
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Returns the WCB details behind the dates GetWCBDatesUnremitted reports, narrowed to one
    ''' TaxTable value and a cheque date range; BETWEEN includes both dtmFrom and dtmTo.
    ''' </summary>
    Public Shared Function GetListUnremittedWCB(strProvince As String, dtmFrom As Date, dtmTo As Date) As List(Of clsGXPayChequeDetails)

        Dim strWhere As String

        ' The parentheses around the three OR tests make the AND conditions below apply to all of
        ' them, not only to the last.
        strWhere = "  (  [PayChequeDetails].[PayTypeID] IN (SELECT [PayTypeID] FROM [PayTypes] WHERE [WCB] = " & utlData.DbString(True) & ")"
        strWhere &= " OR [PayChequeDetails].[BenefitID] IN (SELECT [BenefitID] FROM [Benefits] WHERE [WCB] = " & utlData.DbString(True) & ")"
        strWhere &= " OR [PayChequeDetails].[DetailType] = " & utlData.DbString("V")
        strWhere &= " )"
        strWhere &= " AND [PayChequeDetails].[PayChequeID] IN (SELECT [PayChequeID] FROM [PayCheques]"
        strWhere &= "     WHERE [Posted] = " & utlData.DbString(True)
        strWhere &= "     AND [ChequeDate] BETWEEN " & utlData.DbString(dtmFrom) & " AND " & utlData.DbString(dtmTo)
        strWhere &= "     AND [WCBPayrollRemittanceID] IS NULL"
        ' strProvince is matched against Employees.TaxTable, the same column GetWCBDatesUnremitted
        ' uses as its dictionary key.
        strWhere &= "     AND [EmployeeID] IN (SELECT [EmployeeID] FROM [Employees] "
        strWhere &= "         WHERE [WCBRate] > 0"
        strWhere &= "         AND [TaxTable] = " & utlData.DbString(strProvince)
        strWhere &= "     )"
        strWhere &= " )"

        Return GetList(strWhere, String.Empty)

    End Function

    ''' <summary>
    ''' Sums Amount over details of one DetailType on cheques whose PayPeriodEndDate falls in
    ''' intYear, so the year comes from the pay period end, not the cheque date. An empty
    ''' strEmployeeID or strRecordID leaves that filter out; with both empty it totals the detail
    ''' type across all employees.
    ''' </summary>
    Public Shared Function GetYTDAmount(intYear As Integer, strDetailType As String,
                                        strEmployeeID As String, strRecordID As String) As Decimal

        Dim sbSelectString As New System.Text.StringBuilder
        Dim strIDType As String = String.Empty

        sbSelectString.Append("SELECT SUM([PayChequeDetails].[Amount]) as YTD")
        sbSelectString.Append(" FROM [PayChequeDetails], [PayCheques]")
        sbSelectString.Append(" WHERE [PayCheques].[PayChequeID] = [PayChequeDetails].[PayChequeID]")
        sbSelectString.Append(" AND DATEPART(year, [PayCheques].[PayPeriodEndDate]) = " & utlData.DbString(intYear))
        sbSelectString.Append(" AND [PayChequeDetails].[DetailType] = " & utlData.DbString(strDetailType))

        ' The test reads Length, so strEmployeeID must be a string, not Nothing; only a non-empty
        ' ID adds the employee filter.
        If strEmployeeID.Length > 0 Then
            sbSelectString.Append("AND [PayCheques].[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
        End If

        If strRecordID.Length > 0 Then
            ' Picks the column to filter from the detail type: "P" uses PayTypeID, "B" BenefitID
            ' and "D" DeductionID, with the enum member name serving as the column name. Any other
            ' type leaves strIDType empty.
            Select Case strDetailType
                Case "P" : strIDType = menmFields.PayTypeID.ToString
                Case "B" : strIDType = menmFields.BenefitID.ToString
                Case "D" : strIDType = menmFields.DeductionID.ToString
            End Select
            sbSelectString.Append("AND [PayChequeDetails].[" + strIDType + "] = " & utlData.DbStringFK(strRecordID))
        End If

        ' GetItemDecimal turns the single SUM value into the Decimal returned.
        Return glbConnections.Connection.GetItemDecimal(sbSelectString.ToString)

    End Function

End Class
End Namespace
