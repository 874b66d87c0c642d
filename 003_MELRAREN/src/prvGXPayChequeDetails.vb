' Reads and writes rows of the PayChequeDetails table by building SQL text and passing it to the
' shared glbConnections.Connection object. Insert and Update write every column of a
' clsGXPayChequeDetails. The read methods all go through GetSelectString, GetDataReader and
' MapToObject, so the column list and the ordinals used in mapping must stay in step. Deletes run
' row by row through DeleteByKey, and the per-column helpers only feed filters into Count,
' GetList, GetDictionary and DeleteWhere. The later methods run joined queries against PayCheques,
' Employees, PayTypes, Benefits and Deductions for WCB remittance periods, year-to-date totals and
' detail types.
Imports System.Text

''' <summary>
''' Holds only Shared members, so it is used without an instance and keeps no state of its own;
''' every database call goes to glbConnections.Connection.
''' </summary>
Friend Class prvGXPayChequeDetails
#Region "Insert Command"
    ''' <summary>
    ''' Writes all thirteen columns as a single INSERT and returns whatever Connection.Execute
    ''' reports for it.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXPayChequeDetails) As Integer
        ' Empty keys are filled with new GUIDs before the SQL is built, and because obj is written
        ' to, the caller can read the generated RowID and PayChequeDetailID after the call.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.PayChequeDetailID = String.Empty Then
            obj.PayChequeDetailID = glbConnections.Connection.GetGuid()
        End If

        Dim strSQL As String
        ' The column order here must match the order of the values appended below; the ID columns
        ' other than the two keys are sent through DbStringFK, the rest through DbString.
        strSQL = "INSERT INTO [PayChequeDetails] ("
        strSQL &= "[RowID],"
        strSQL &= "[PayChequeDetailID],"
        strSQL &= "[PayChequeID],"
        strSQL &= "[DetailType],"
        strSQL &= "[PayTypeID],"
        strSQL &= "[BenefitID],"
        strSQL &= "[DeductionID],"
        strSQL &= "[Quantity],"
        strSQL &= "[Rate],"
        strSQL &= "[Amount],"
        strSQL &= "[EmployerDeductionAmount],"
        strSQL &= "[NonCashBenefit],"
        strSQL &= "[PayrollRemittanceID]) VALUES ("
        strSQL &= utlData.DbString(obj.RowID) & ","
        strSQL &= utlData.DbString(obj.PayChequeDetailID) & ","
        strSQL &= utlData.DbStringFK(obj.PayChequeID) & ","
        strSQL &= utlData.DbString(obj.DetailType) & ","
        strSQL &= utlData.DbStringFK(obj.PayTypeID) & ","
        strSQL &= utlData.DbStringFK(obj.BenefitID) & ","
        strSQL &= utlData.DbStringFK(obj.DeductionID) & ","
        strSQL &= utlData.DbString(obj.Quantity) & ","
        strSQL &= utlData.DbString(obj.Rate) & ","
        strSQL &= utlData.DbString(obj.Amount) & ","
        strSQL &= utlData.DbString(obj.EmployerDeductionAmount) & ","
        strSQL &= utlData.DbString(obj.NonCashBenefit) & ","
        strSQL &= utlData.DbStringFK(obj.PayrollRemittanceID) & ");"

        Return glbConnections.Connection.Execute(strSQL)

    End Function
#End Region 'Insert

#Region "Update Command"
    ''' <summary>
    ''' Overwrites every column except RowID and PayChequeDetailID and finds the row by
    ''' PayChequeDetailID alone, so the key must already be set; a key with no matching row updates
    ''' zero rows and inserts nothing.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXPayChequeDetails) As Integer
        Dim strSQL As String
        strSQL = "UPDATE [PayChequeDetails] SET "
        strSQL &= "[PayChequeID] = " & utlData.DbStringFK(obj.PayChequeID) & ","
        strSQL &= "[DetailType] = " & utlData.DbString(obj.DetailType) & ","
        strSQL &= "[PayTypeID] = " & utlData.DbStringFK(obj.PayTypeID) & ","
        strSQL &= "[BenefitID] = " & utlData.DbStringFK(obj.BenefitID) & ","
        strSQL &= "[DeductionID] = " & utlData.DbStringFK(obj.DeductionID) & ","
        strSQL &= "[Quantity] = " & utlData.DbString(obj.Quantity) & ","
        strSQL &= "[Rate] = " & utlData.DbString(obj.Rate) & ","
        strSQL &= "[Amount] = " & utlData.DbString(obj.Amount) & ","
        strSQL &= "[EmployerDeductionAmount] = " & utlData.DbString(obj.EmployerDeductionAmount) & ","
        strSQL &= "[NonCashBenefit] = " & utlData.DbString(obj.NonCashBenefit) & ","
        strSQL &= "[PayrollRemittanceID] = " & utlData.DbStringFK(obj.PayrollRemittanceID)
        ' GetPkWhereClause starts with a space, which separates it from the last SET value because
        ' the line above ends without one.
        strSQL &= GetPkWhereClause(obj)
        Return glbConnections.Connection.Execute(strSQL)
    End Function
#End Region 'Update

#Region "Select Function"
    ''' <summary>
    ''' Builds the unlimited query, then replaces its leading "SELECT " (seven characters) with
    ''' "SELECT TOP(n) "; with intRows 5 the text becomes "SELECT TOP(5) [RowID], ...". This depends
    ''' on the other overload always starting with exactly that prefix.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function
    ''' <summary>
    ''' Both filters are optional: Len returns 0 for an empty string or Nothing, so the clause is
    ''' left out; otherwise strWhere and strOrderBy are raw SQL fragments appended as given, without
    ''' their keywords.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String
        strSQL = "SELECT "
        ' These thirteen columns are read back by position in MapToObject, ordinals 0 through 12,
        ' so adding, removing or reordering a column here means changing MapToObject, Insert and
        ' Update too.
        strSQL &= "[RowID], [PayChequeDetailID], [PayChequeID], [DetailType], [PayTypeID], [BenefitID], [DeductionID], [Quantity], [Rate], [Amount], [EmployerDeductionAmount], [NonCashBenefit], [PayrollRemittanceID] "
        strSQL &= "FROM [PayChequeDetails]"
        If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy
        Return strSQL
    End Function

#End Region 'Select Function

#Region "Exists Functions"
    ''' <summary>
    ''' True when at least one row has this PayChequeDetailID, counted through Count.
    ''' </summary>
    Public Shared Function Exists(ByVal strPayChequeDetailID As String) As Boolean
        Dim strSQL = String.Empty
        Return Count("[PayChequeDetailID] = " & utlData.DbString(strPayChequeDetailID)) > 0
    End Function
    ''' <summary>
    ''' Unlike Exists, this needs exactly one match: if two rows shared the RowID it would return
    ''' False.
    ''' </summary>
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        Return glbConnections.Connection.Count("[PayChequeDetails]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

#End Region 'Exists Functions

#Region "Count Function"
    ''' <summary>
    ''' strWhere goes to the connection unchanged, so it must be a complete SQL condition without
    ''' the WHERE keyword.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[PayChequeDetails]", strWhere)
    End Function
#End Region 'Count Function

#Region "PkWhereClause"
    ''' <summary>
    ''' Used by Update to target one row by PayChequeDetailID; the leading space lets it be appended
    ''' directly to other SQL text.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXPayChequeDetails) As String
        Return " WHERE " & "[PayChequeDetailID] = " & utlData.DbString(obj.PayChequeDetailID)
    End Function
#End Region 'PkWhereClause

#Region "Return a DB Reader"
    ''' <summary>
    ''' The caller owns the returned reader and must Close it, as each list builder in this class
    ''' does after its loop.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function
    ''' <summary>
    ''' Same as above but limited to intRows rows through the TOP overload of GetSelectString.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

#End Region 'Return a DB Reader

#Region "Return a DataSet"
    ''' <summary>
    ''' Runs the same SELECT and returns the rows as a DataSet instead of a reader.
    ''' </summary>
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

#End Region 'Return a DataSet

#Region "MapToObject Function"
    ''' <summary>
    ''' Copies the current reader row into a new object by column position; call it only after
    ''' rdr.Read has returned True.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPayChequeDetails
        Dim obj As New clsGXPayChequeDetails
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.PayChequeDetailID, 1)
            rdr.MapValue(.PayChequeID, 2)
            rdr.MapValue(.DetailType, 3)
            rdr.MapValue(.PayTypeID, 4)
            rdr.MapValue(.BenefitID, 5)
            rdr.MapValue(.DeductionID, 6)
            rdr.MapValue(.Quantity, 7)
            rdr.MapValue(.Rate, 8)
            rdr.MapValue(.Amount, 9)
            rdr.MapValue(.EmployerDeductionAmount, 10)
            rdr.MapValue(.NonCashBenefit, 11)
            rdr.MapValue(.PayrollRemittanceID, 12)
        End With
        Return obj
    End Function

#End Region 'MapToObject Function

#Region "Get a Hashtable"
    ''' <summary>
    ''' Keys each object by its GetListKey; Hashtable.Add throws if two rows give the same key.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Hashtable
        Dim obj As clsGXPayChequeDetails
        Dim hshReturnValue As New System.Collections.Hashtable
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read
            obj = MapToObject(rdr)
            hshReturnValue.Add(obj.GetListKey(), obj)
        Loop

        rdr.Close()
        Return hshReturnValue
    End Function
#End Region 'Get a Hashtable

#Region "Get an ArrayList"
    ''' <summary>
    ''' Same loop as GetHashTable, but keeps the rows in query order in an untyped ArrayList.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim obj As clsGXPayChequeDetails
        Dim arlReturnValue As New ArrayList
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read
            obj = MapToObject(rdr)
            arlReturnValue.Add(obj)
        Loop

        rdr.Close()
        Return arlReturnValue
    End Function
#End Region 'Get an ArrayList

#Region "GetList"
    ''' <summary>
    ''' Typed list in the order set by strOrderBy; no matching rows yields an empty list, not
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXPayChequeDetails)
        Dim objList As New List(Of clsGXPayChequeDetails)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read
            objList.Add(MapToObject(rdr))
        Loop

        rdr.Close()
        Return objList
    End Function
    ''' <summary>
    ''' Like GetList but returns at most intRows rows; pass strOrderBy so the top-n rows are chosen
    ''' predictably.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXPayChequeDetails)
        Dim objList As New List(Of clsGXPayChequeDetails)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

        Do While rdr.Read
            objList.Add(MapToObject(rdr))
        Loop

        rdr.Close()
        Return objList
    End Function

    ''' <summary>
    ''' Both filters empty, so every row in the table is returned.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXPayChequeDetails)
        Return GetList(String.Empty, String.Empty)
    End Function

#End Region 'GetList

#Region "GetDictionary"
    ''' <summary>
    ''' Dictionary.Add throws on a duplicate GetListKey, so the keys of the filtered rows must be
    ''' unique.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXPayChequeDetails)
        Dim objList As New Dictionary(Of String, clsGXPayChequeDetails)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read
            Dim obj = MapToObject(rdr)
            objList.Add(obj.GetListKey(), obj)
        Loop

        rdr.Close()
        Return objList
    End Function
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXPayChequeDetails)
        Return GetDictionary(String.Empty, String.Empty)
    End Function

#End Region 'GetDictionary

#Region "Get All Function"
    ''' <summary>
    ''' Passes an empty filter to Count, which hands it straight to the connection.
    ''' </summary>
    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function
#End Region 'Get All Function

#Region "GetByKey Function"
    ''' <summary>
    ''' An empty key returns Nothing without a query. If several rows matched, the loop keeps the
    ''' last one read; with no match the result stays Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strPayChequeDetailID As String) As clsGXPayChequeDetails
        Dim objReturnValue As clsGXPayChequeDetails = Nothing
        Dim strSQL As String = String.Empty
        If strPayChequeDetailID = String.Empty Then
            Return Nothing
        End If
        Dim rdr As clsDbReader = _
            GetDataReader("[PayChequeDetailID] = " + utlData.DbString(strPayChequeDetailID), "")
        Do While rdr.Read()
            objReturnValue = MapToObject(rdr)
        Loop
        rdr.Close()
        Return objReturnValue
    End Function
#End Region 'GetByKey Function

#Region "GetByRowID Function"
    ''' <summary>
    ''' Same pattern as GetByKey but with no empty-key shortcut, so an empty RowID still runs a
    ''' query.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXPayChequeDetails
        Dim objReturnValue As clsGXPayChequeDetails = Nothing
        Dim strSQL As String = String.Empty

        Dim rdr As clsDbReader = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
        Do While rdr.Read()
            objReturnValue = MapToObject(rdr)
        Loop
        rdr.Close()
        Return objReturnValue
    End Function
#End Region 'GetByRowID Function

#Region "Delete Functions"
    ''' <summary>
    ''' Private: callers delete through Delete or the Delete* helpers, which all end here one key at
    ''' a time.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strPayChequeDetailID As String) As Integer
        Dim strSQL As String
        strSQL = "DELETE FROM [PayChequeDetails] WHERE "
        strSQL &= "[PayChequeDetailID] = " & utlData.DbString(strPayChequeDetailID)
        Return glbConnections.Connection.Execute(strSQL)
    End Function
    Public Shared Function Delete(ByRef obj As clsGXPayChequeDetails) As Integer
        Return DeleteByKey(obj.PayChequeDetailID)
    End Function

#End Region 'Delete Functions

#Region "DeleteWhere"
    ''' <summary>
    ''' Loads the matching rows first, then deletes each by its key and adds up Execute's results;
    ''' GetList has closed its reader before the first DELETE runs. An empty strWhere matches every
    ''' row.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim intReturnValue As Integer
        For Each obj As clsGXPayChequeDetails In GetList(strWhere, "")
            intReturnValue += Delete(obj)
        Next
        Return intReturnValue
    End Function

#End Region 'DeleteWhere

#Region "DeleteAll"
    ''' <summary>
    ''' Removes every row, one DELETE per row, through DeleteWhere with no filter.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

#End Region 'DeleteAll

    ''' <summary>
    ''' The Count, GetList, GetDictionary and Delete helpers from here on each filter on one ID
    ''' column sent through DbStringFK and reuse the general methods above, so their deletes also go
    ''' row by row.
    ''' </summary>
    Public Shared Function CountByPayChequeID( _
            ByVal strPayChequeID As String) As Integer

        Return glbConnections.Connection.Count( _
            "[PayChequeDetails]", "[PayChequeID] = " & utlData.DbStringFK(strPayChequeID))

    End Function
    Public Shared Function GetListByPayChequeID( _
            ByVal strPayChequeID As String) As List(Of clsGXPayChequeDetails)

        Return GetList( _
            "[PayChequeID] = " & utlData.DbStringFK(strPayChequeID), "")

    End Function
    Public Shared Function GetDictionaryByPayChequeID( _
            ByVal strPayChequeID As String) As Dictionary(Of String, clsGXPayChequeDetails)

        Return GetDictionary( _
            "[PayChequeID] = " & utlData.DbStringFK(strPayChequeID), "")

    End Function
    Public Shared Function DeleteByPayChequeID( _
            ByVal strPayChequeID As String) As Integer

        Return DeleteWhere( _
            "[PayChequeID] = " & utlData.DbStringFK(strPayChequeID))

    End Function
    ''' <summary>
    ''' Same four operations, filtered on PayTypeID.
    ''' </summary>
    Public Shared Function CountByPayTypeID( _
            ByVal strPayTypeID As String) As Integer

        Return glbConnections.Connection.Count( _
            "[PayChequeDetails]", "[PayTypeID] = " & utlData.DbStringFK(strPayTypeID))

    End Function
    Public Shared Function GetListByPayTypeID( _
            ByVal strPayTypeID As String) As List(Of clsGXPayChequeDetails)

        Return GetList( _
            "[PayTypeID] = " & utlData.DbStringFK(strPayTypeID), "")

    End Function
    Public Shared Function GetDictionaryByPayTypeID( _
            ByVal strPayTypeID As String) As Dictionary(Of String, clsGXPayChequeDetails)

        Return GetDictionary( _
            "[PayTypeID] = " & utlData.DbStringFK(strPayTypeID), "")

    End Function
    Public Shared Function DeleteByPayTypeID( _
            ByVal strPayTypeID As String) As Integer

        Return DeleteWhere( _
            "[PayTypeID] = " & utlData.DbStringFK(strPayTypeID))

    End Function
    ''' <summary>
    ''' Same four operations, filtered on BenefitID.
    ''' </summary>
    Public Shared Function CountByBenefitID( _
            ByVal strBenefitID As String) As Integer

        Return glbConnections.Connection.Count( _
            "[PayChequeDetails]", "[BenefitID] = " & utlData.DbStringFK(strBenefitID))

    End Function
    Public Shared Function GetListByBenefitID( _
            ByVal strBenefitID As String) As List(Of clsGXPayChequeDetails)

        Return GetList( _
            "[BenefitID] = " & utlData.DbStringFK(strBenefitID), "")

    End Function
    Public Shared Function GetDictionaryByBenefitID( _
            ByVal strBenefitID As String) As Dictionary(Of String, clsGXPayChequeDetails)

        Return GetDictionary( _
            "[BenefitID] = " & utlData.DbStringFK(strBenefitID), "")

    End Function
    Public Shared Function DeleteByBenefitID( _
            ByVal strBenefitID As String) As Integer

        Return DeleteWhere( _
            "[BenefitID] = " & utlData.DbStringFK(strBenefitID))

    End Function
    ''' <summary>
    ''' Same four operations, filtered on DeductionID.
    ''' </summary>
    Public Shared Function CountByDeductionID( _
            ByVal strDeductionID As String) As Integer

        Return glbConnections.Connection.Count( _
            "[PayChequeDetails]", "[DeductionID] = " & utlData.DbStringFK(strDeductionID))

    End Function
    Public Shared Function GetListByDeductionID( _
            ByVal strDeductionID As String) As List(Of clsGXPayChequeDetails)

        Return GetList( _
            "[DeductionID] = " & utlData.DbStringFK(strDeductionID), "")

    End Function
    Public Shared Function GetDictionaryByDeductionID( _
            ByVal strDeductionID As String) As Dictionary(Of String, clsGXPayChequeDetails)

        Return GetDictionary( _
            "[DeductionID] = " & utlData.DbStringFK(strDeductionID), "")

    End Function
    Public Shared Function DeleteByDeductionID( _
            ByVal strDeductionID As String) As Integer

        Return DeleteWhere( _
            "[DeductionID] = " & utlData.DbStringFK(strDeductionID))

    End Function
    ''' <summary>
    ''' Same four operations, filtered on PayrollRemittanceID.
    ''' </summary>
    Public Shared Function CountByPayrollRemittanceID( _
            ByVal strPayrollRemittanceID As String) As Integer

        Return glbConnections.Connection.Count( _
            "[PayChequeDetails]", "[PayrollRemittanceID] = " & utlData.DbStringFK(strPayrollRemittanceID))

    End Function
    Public Shared Function GetListByPayrollRemittanceID( _
            ByVal strPayrollRemittanceID As String) As List(Of clsGXPayChequeDetails)

        Return GetList( _
            "[PayrollRemittanceID] = " & utlData.DbStringFK(strPayrollRemittanceID), "")

    End Function
    Public Shared Function GetDictionaryByPayrollRemittanceID( _
            ByVal strPayrollRemittanceID As String) As Dictionary(Of String, clsGXPayChequeDetails)

        Return GetDictionary( _
            "[PayrollRemittanceID] = " & utlData.DbStringFK(strPayrollRemittanceID), "")

    End Function
    Public Shared Function DeleteByPayrollRemittanceID( _
            ByVal strPayrollRemittanceID As String) As Integer

        Return DeleteWhere( _
            "[PayrollRemittanceID] = " & utlData.DbStringFK(strPayrollRemittanceID))

    End Function
    ''' <summary>
    ''' Both conditions must hold; the cheque ID goes through DbStringFK and the detail type through
    ''' DbString, the same way Insert writes those columns.
    ''' </summary>
    Public Shared Function GetListByPayChequeIDAndDetailType(ByVal strPayChequeID As String, ByVal strDetailType As String) As List(Of clsGXPayChequeDetails)
        Return GetList("[PayChequeID] = " & utlData.DbStringFK(strPayChequeID) & " AND " & _
                        "[DetailType] = " & utlData.DbString(strDetailType), String.Empty)
    End Function

    ''' <summary>
    ''' Returns the distinct provinces and dates of cheques that have already been posted that require WCB payments
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GetWCBDatesUnremitted() As Dictionary(Of String, HashSet(Of Date))
        ' Maps each tax table value to the set of cheque dates still waiting for a WCB remittance,
        ' built by merging the results of two queries.
        Dim dct As New Dictionary(Of String, HashSet(Of Date))

        ' get all the normal WCB tagged cheques
        Dim strSQL = "SELECT [Employees].[TaxTable], [PayCheques].[ChequeDate]"
        ' Here the tax table comes from the employee, whereas the second query below takes it from
        ' the cheque's own WCBTaxTable column.
        strSQL &= " FROM [PayCheques] INNER JOIN [Employees] ON [PayCheques].[EmployeeID] = [Employees].[EmployeeID]"
        strSQL &= " WHERE [Employees].[WCBRate] > 0"
        ' Only posted cheques that do not reverse another cheque and are not yet tied to a WCB
        ' remittance, for employees with a positive WCB rate.
        strSQL &= " AND [Posted] = " & utlData.DbString(True)
        strSQL &= " AND [PayChequeIDBeingReversed] IS NULL"
        strSQL &= " AND [WCBPayrollRemittanceID] IS NULL"
        ' only need the ones that contain WCB details to avoid any others
        strSQL &= " AND [PayChequeID] IN (SELECT [PayChequeID] FROM [PayChequeDetails]"
        ' A cheque qualifies if any of its details uses a WCB pay type or a WCB benefit, or has
        ' detail type "V".
        strSQL &= "     WHERE [PayTypeID] IN (SELECT [PayTypeID] FROM [PayTypes] WHERE [WCB] = " & utlData.DbString(True) & ")"
        strSQL &= "        OR [BenefitID] IN (SELECT [BenefitID] FROM [Benefits] WHERE [WCB] = " & utlData.DbString(True) & ")"
        strSQL &= "        OR [DetailType] = " & utlData.DbString("V") & ")"
        ' GROUP BY returns each tax table and date pair once.
        strSQL &= " GROUP BY [Employees].[TaxTable], [PayCheques].[ChequeDate]"
        strSQL &= " ORDER BY [Employees].[TaxTable], [PayCheques].[ChequeDate]"

        Using ds As DataSet = glbConnections.Connection.GetDataset(strSQL)
            For Each dtr As DataRow In ds.Tables(0).Rows
                Dim strProvince As String = CStr(dtr(0))
                ' Creates the set the first time a tax table appears, so the Add below always has
                ' a target.
                If Not dct.ContainsKey(strProvince) Then dct.Add(strProvince, New HashSet(Of Date))
                dct(strProvince).Add(CDate(dtr(1)))
            Next
        End Using

        ' tagged to a reversed remittance
        strSQL = "SELECT [WCBTaxTable], [ChequeDate] FROM [PayCheques]"
        ' Reversal cheques are picked up here instead, chosen by a non-zero WCBAmount rather than
        ' by their details, and without the Posted or WCB rate conditions of the first query.
        strSQL &= " WHERE [PayChequeIDBeingReversed] IS NOT NULL"
        strSQL &= " AND [WCBPayrollRemittanceID] IS NULL"
        strSQL &= " AND [WCBAmount] <> " & utlData.DbString(0D)
        strSQL &= " GROUP BY [WCBTaxTable], [ChequeDate]"
        strSQL &= " ORDER BY [WCBTaxTable], [ChequeDate]"

        Using ds As DataSet = glbConnections.Connection.GetDataset(strSQL)
            For Each dtr As DataRow In ds.Tables(0).Rows
                Dim strProvince As String = CStr(dtr(0))
                If Not dct.ContainsKey(strProvince) Then dct.Add(strProvince, New HashSet(Of Date))
                ' Merging: if the first query gave tax table X the dates {15th} and this query
                ' returns the 15th and the 31st for X, the set ends as {15th, 31st}; a date
                ' already present is kept once.
                If Not dct(strProvince).Contains(CDate(dtr(1))) Then dct(strProvince).Add(CDate(dtr(1))) ' Don't Add() a duplicate date
            Next
        End Using

        Return dct
    End Function

    ''' <summary>
    ''' Returns the list of PayChequeDetails WCB records that have been processed but not remitted for that period
    ''' </summary>
    ''' <param name="strProvince"></param>
    ''' <param name="dtmFrom">The from date of the remittance period, cannot include cheques before this date</param>
    ''' <param name="dtmTo">The to date of the remittance period, cannot include cheques after this date</param>
    ''' <returns></returns>
    Public Shared Function GetListUnremittedWCB(ByVal strProvince As String, ByVal dtmFrom As Date, ByVal dtmTo As Date) As List(Of clsGXPayChequeDetails)
        ' The outer parentheses group the three WCB alternatives so the AND conditions after them
        ' apply to all three; without them, any detail with a WCB pay type would match whatever
        ' cheque it belongs to.
        Dim strWhere = "  (  [PayChequeDetails].[PayTypeID] IN (SELECT [PayTypeID] FROM [PayTypes] WHERE [WCB] = " & utlData.DbString(True) & ")"
        strWhere &= " OR [PayChequeDetails].[BenefitID] IN (SELECT [BenefitID] FROM [Benefits] WHERE [WCB] = " & utlData.DbString(True) & ")"
        strWhere &= " OR [PayChequeDetails].[DetailType] = " & utlData.DbString("V")
        strWhere &= " )"
        ' The cheque conditions mirror the first query of GetWCBDatesUnremitted, narrowed to one
        ' TaxTable and to cheque dates from dtmFrom to dtmTo, both ends included by BETWEEN;
        ' cheques that reverse another are excluded.
        strWhere &= " AND [PayChequeDetails].[PayChequeID] IN (SELECT [PayChequeID] FROM [PayCheques]"
        strWhere &= "     WHERE [Posted] = " & utlData.DbString(True)
        strWhere &= "     AND [PayChequeIDBeingReversed] IS NULL"
        strWhere &= "     AND [ChequeDate] BETWEEN " & utlData.DbString(dtmFrom) & " AND " & utlData.DbString(dtmTo)
        strWhere &= "     AND [WCBPayrollRemittanceID] IS NULL"
        strWhere &= "     AND [EmployeeID] IN (SELECT [EmployeeID] FROM [Employees] "
        strWhere &= "         WHERE [WCBRate] > 0"
        strWhere &= "         AND [TaxTable] = " & utlData.DbString(strProvince)
        strWhere &= "     )"
        strWhere &= " )"
        Return GetList(strWhere, String.Empty)
    End Function

    ''' <summary>
    ''' Sums Amount over the details of posted cheques whose ChequeDate falls in calendar year
    ''' intYear, for one detail type; an empty strEmployeeID or strRecordID drops that filter.
    ''' </summary>
    Public Shared Function GetYTDAmount(ByVal intYear As Integer, ByVal strDetailType As String, ByVal strEmployeeID As String, _
                                    ByVal strRecordID As String) As Decimal

        Dim stbSQL As New StringBuilder
        Dim strFieldName As String = String.Empty

        stbSQL.Append("SELECT SUM([PayChequeDetails].[Amount]) as YTD")

        stbSQL.Append(" FROM [PayChequeDetails], [PayCheques]")
        stbSQL.Append(" WHERE [PayCheques].[PayChequeID] = [PayChequeDetails].[PayChequeID]")
        stbSQL.Append(" AND DATEPART(year, [PayCheques].[ChequeDate]) = " & utlData.DbString(intYear))
        stbSQL.Append(" AND [PayCheques].[Posted] = " & utlData.DbString(True))
        stbSQL.Append(" AND [PayChequeDetails].[DetailType] = " & utlData.DbString(strDetailType))
        If strEmployeeID.Length > 0 Then
            stbSQL.Append(" AND [PayCheques].[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
        End If
        If strRecordID.Length > 0 Then
            ' strRecordID is matched against the column for that detail type: "P" uses PayTypeID,
            ' "B" BenefitID and "D" DeductionID, with the names taken from the menmFields enum.
            Select Case strDetailType
                Case "P"
                    strFieldName = clsGXPayChequeDetails.menmFields.PayTypeID.ToString
                Case "B"
                    strFieldName = clsGXPayChequeDetails.menmFields.BenefitID.ToString
                Case "D"
                    strFieldName = clsGXPayChequeDetails.menmFields.DeductionID.ToString
            End Select
            stbSQL.Append(" AND [PayChequeDetails].[" & strFieldName & "] = " & utlData.DbStringFK(strRecordID))
        End If

        ' GetItemDecimal reads the single YTD value the query returns.
        Return glbConnections.Connection.GetItemDecimal(stbSQL.ToString)

    End Function

    ''' <summary>
    ''' Retrieves the CRA Deduction YTD amount by Year and DeductionType
    ''' </summary>
    ''' <param name="intYear">Year</param>
    ''' <param name="strEmployeeID">Employee ID</param>
    ''' <param name="strDeductionType">Deduction Type As String</param>
    ''' <returns>Decimal Value</returns>
    Public Shared Function GetCRADeductionYTDAmount(ByVal intYear As Integer, ByVal strEmployeeID As String,
                                             ByVal strDeductionType As String) As Decimal

        ' Works like GetYTDAmount with the detail type fixed, but joins Deductions so the total
        ' can be limited to one DeductionType.
        Dim stbSQL As New StringBuilder
        Dim strFieldName As String = String.Empty

        stbSQL.Append("SELECT SUM([PayChequeDetails].[Amount]) as YTD")

        stbSQL.Append(" FROM [PayChequeDetails], [PayCheques], [Deductions]")
        stbSQL.Append(" WHERE [PayCheques].[PayChequeID] = [PayChequeDetails].[PayChequeID]")
        stbSQL.Append(" AND [Deductions].[DeductionID] = [PayChequeDetails].[DeductionID]")
        stbSQL.Append(" AND DATEPART(year, [PayCheques].[ChequeDate]) = " & utlData.DbString(intYear))
        stbSQL.Append(" AND [PayCheques].[Posted] = " & utlData.DbString(True))
        ' Only "D" lines are summed, and the join to Deductions leaves out any detail with no
        ' matching DeductionID.
        stbSQL.Append(" AND [PayChequeDetails].[DetailType] = " & utlData.DbString("D"))
        If strEmployeeID.Length > 0 Then
            stbSQL.Append(" AND [PayCheques].[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
        End If
        ' The DeductionType filter is always applied, unlike the optional employee filter.
        stbSQL.Append(" AND [Deductions].[DeductionType] = " & utlData.DbString(strDeductionType))

        Return glbConnections.Connection.GetItemDecimal(stbSQL.ToString)

    End Function

    ''' <summary>
    ''' Returns each distinct detail type with a non-zero amount on the employee's cheques from
    ''' January 1 of the cheque date's year up to and including that date; a cheque dated mid-June
    ''' covers January 1 through that June day. Posted status is not checked.
    ''' </summary>
    Public Shared Function GetDetailTypeListForEmployeeAndDate(ByVal strEmployeeID As String, ByVal dtmChequeDate As Date) As List(Of String)
        ' include only cheque detail types that have non zero amounts
        Dim strSQL = "SELECT DISTINCT [DetailType]"
        strSQL &= " FROM [PayCheques], [PayChequeDetails]"
        strSQL &= " WHERE [PayCheques].[PayChequeID] = [PayChequeDetails].[PayChequeID]"
        strSQL &= " AND [PayCheques].[EmployeeID] = " & utlData.DbString(strEmployeeID)
        ' The start date is rebuilt from dtmChequeDate.Year, so the range never reaches back into
        ' the previous year.
        strSQL &= " AND [PayCheques].[ChequeDate] BETWEEN " & utlData.DbString(New Date(dtmChequeDate.Year, 1, 1)) & " AND " & utlData.DbString(dtmChequeDate) & " "
        strSQL &= " AND [PayChequeDetails].[Amount] <> 0"
        strSQL &= " AND [PayChequeDetails].[DetailType] IS NOT NULL"
        Return glbConnections.Connection.GetStringList(strSQL)
    End Function

End Class 'prvGXPayChequeDetails
