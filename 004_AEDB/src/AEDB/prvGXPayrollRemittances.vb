' Stores payroll remittance records in the PayrollRemittances table. It builds SQL text by string
' concatenation and passes each value through utlData.DbString, or through utlData.DbStringFK for
' the TransactionID foreign key, then runs the statement on the shared glbConnections.Connection.
' Every read starts in GetSelectString and goes through GetDataReader, and the list, hashtable and
' dictionary builders turn each row into a clsGXPayrollRemittances with MapToObject, whose column
' ordinals depend on the column order in that SELECT. Deletes by filter first load the matching
' rows and then delete each one by its PayrollRemittanceID. The custom section works out the next
' remittance number within a calendar year and finds the latest remittance of a type on or before
' a date.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Runtime.InteropServices

Namespace AEDB

#Region "prvGXPayrollRemittances"

    ''' <summary>
    ''' Every member is Shared and the class holds no fields, so each call goes straight to the
    ''' database through glbConnections.Connection.
    ''' </summary>
    Friend Class prvGXPayrollRemittances

        '**********************************************************************
        ' 
        ' File:     prvGXPayrollRemittances
        '
        ' Created:  Tuesday, July 22, 2008
        '
        '**********************************************************************

#Region "General"

#Region "Persistence Interface"

        '**********************************************************************
        ' Insert Procedure for PayrollRemittances
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function Insert(ByRef obj As clsGXPayrollRemittances) As Integer

            '----- need to assess PK of type char : setting new Guid

            If obj.RowID = String.Empty Then
                ' The keys are set on the caller's object before the SQL is built, so after the
                ' call the object carries the RowID and PayrollRemittanceID that were written, and
                ' QuickInsert relies on this when it returns obj.
                obj.RowID = glbConnections.Connection.GetGuid
            End If

            '----- need to assess PK of type char : setting new Guid

            If obj.PayrollRemittanceID = String.Empty Then
                ' An empty or Nothing value gets a new GUID, because VB string comparison treats
                ' both as equal to String.Empty; any other value is kept, so a caller can insert
                ' with a chosen key.
                obj.PayrollRemittanceID = glbConnections.Connection.GetGuid
            End If

            ' The column list and the VALUES list must stay in the same order with eight entries
            ' each, so a new column has to be added to both, to Update, to GetSelectString and to
            ' MapToObject.
            Dim strSQL As String
            strSQL = "INSERT INTO [PayrollRemittances] ("
            strSQL = strSQL & "[RowID],"
            strSQL = strSQL & "[PayrollRemittanceID],"
            strSQL = strSQL & "[PayrollRemittanceNumber],"
            strSQL = strSQL & "[StartDate],"
            strSQL = strSQL & "[StopDate],"
            strSQL = strSQL & "[RemittanceType],"
            strSQL = strSQL & "[HSFRate],"
            strSQL = strSQL & "[TransactionID]) VALUES ("
            strSQL = strSQL & utlData.DbString(obj.RowID) & ","
            strSQL = strSQL & utlData.DbString(obj.PayrollRemittanceID) & ","
            strSQL = strSQL & utlData.DbString(obj.PayrollRemittanceNumber) & ","
            strSQL = strSQL & utlData.DbString(obj.StartDate) & ","
            strSQL = strSQL & utlData.DbString(obj.StopDate) & ","
            strSQL = strSQL & utlData.DbString(obj.RemittanceType) & ","
            strSQL = strSQL & utlData.DbString(obj.HSFRate) & ","
            ' TransactionID is the only column written with DbStringFK, and the TransactionID
            ' filters in the Foreign Key region use the same helper.
            strSQL = strSQL & utlData.DbStringFK(obj.TransactionID) & ");"

            ' The integer from Execute is returned unchanged, and QuickInsert treats a value above
            ' zero as success.
            Insert = glbConnections.Connection.Execute(strSQL)
        End Function

        '**********************************************************************
        ' Update Procedure for PayrollRemittances
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function Update(ByRef obj As clsGXPayrollRemittances) As Integer

            ' RowID and PayrollRemittanceID are not in the SET list: GetPkWhereClause finds the
            ' row by PayrollRemittanceID, and RowID keeps its inserted value.
            Dim strSQL As String
            strSQL = "UPDATE [PayrollRemittances] SET "
            strSQL = strSQL & "[PayrollRemittanceNumber] = " & utlData.DbString(obj.PayrollRemittanceNumber) & ","
            strSQL = strSQL & "[StartDate] = " & utlData.DbString(obj.StartDate) & ","
            strSQL = strSQL & "[StopDate] = " & utlData.DbString(obj.StopDate) & ","
            strSQL = strSQL & "[RemittanceType] = " & utlData.DbString(obj.RemittanceType) & ","
            strSQL = strSQL & "[HSFRate] = " & utlData.DbString(obj.HSFRate) & ","
            strSQL = strSQL & "[TransactionID] = " & utlData.DbStringFK(obj.TransactionID)
            ' GetPkWhereClause supplies its own leading space and WHERE keyword, so it follows the
            ' last SET assignment directly.
            strSQL = strSQL & GetPkWhereClause(obj)

            Update = glbConnections.Connection.Execute(strSQL)
        End Function

#End Region

#Region "Select"

        ''' <summary>
        ''' Builds the unlimited SELECT first and then rewrites its head, so the column list and the
        ''' filters are defined in one place only.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

            GetSelectString = GetSelectString(strWhere, strOrderBy)
            ' Substring(7) drops the seven characters of the leading "SELECT " and puts the TOP
            ' clause in their place; for intRows 5, "SELECT [RowID], ..." becomes "SELECT TOP("
            ' plus DbString(5) plus ") [RowID], ...". This needs the other overload to keep
            ' starting with exactly "SELECT ".
            GetSelectString = "SELECT TOP(" & utlData.DbString(intRows) & ") " & GetSelectString.Substring(7)

        End Function

        '**********************************************************************
        ' Select for PayrollRemittances
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

            Dim strSQL As String

            strSQL = "SELECT "
            ' The order of these eight columns fixes the ordinals 0 to 7 that MapToObject reads.
            strSQL = strSQL & "[RowID], [PayrollRemittanceID], [PayrollRemittanceNumber], [StartDate], [StopDate], [RemittanceType], [HSFRate], [TransactionID] "
            strSQL = strSQL & "FROM [PayrollRemittances]"

            ' An empty strWhere or strOrderBy adds no clause, which is how GetListAll,
            ' GetDictionaryAll and DeleteAll reach every row; a non-empty one is inserted as raw
            ' SQL text.
            If Len(strWhere) > 0 Then
                strSQL = strSQL & " WHERE " & strWhere
            End If

            If Len(strOrderBy) > 0 Then
                strSQL = strSQL & " ORDER BY " & strOrderBy
            End If


            GetSelectString = strSQL

        End Function

        ''' <summary>
        ''' Counts the rows with this key instead of reading them, and returns True when at least
        ''' one row matches.
        ''' </summary>
        Public Shared Function Exists(ByVal strPayrollRemittanceID As String) As Boolean

            Dim strWhere As String = String.Empty
            strWhere = "[PayrollRemittanceID] = " & utlData.DbString(strPayrollRemittanceID)
            Return Count(strWhere) > 0

        End Function

        Public Shared Function Count(ByVal strWhere As String) As Integer

            Return glbConnections.Connection.Count("[PayrollRemittances]", strWhere)

        End Function

        ''' <summary>
        ''' Update takes the key from the object, so changing PayrollRemittanceID on an object
        ''' before Update makes the statement target a different row.
        ''' </summary>
        Private Shared Function GetPkWhereClause(ByRef obj As clsGXPayrollRemittances) As String

            Dim strSQL As String

            strSQL = " WHERE "
            strSQL = strSQL & "[PayrollRemittanceID] = " & utlData.DbString(obj.PayrollRemittanceID)

            GetPkWhereClause = strSQL

        End Function

        Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

            Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

        End Function

        Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

            Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

        End Function

        Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

            Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

        End Function

        '**********************************************************************
        ' MapToObject maps the returned value from a SELECT
        ' to a POCO Object
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPayrollRemittances

            Dim obj As New clsGXPayrollRemittances

            ' Each ordinal must match its column's position in GetSelectString, from 0 for RowID
            ' through 7 for TransactionID; reordering one side without the other breaks the
            ' mapping.
            rdr.MapValue(obj.RowID, 0)
            rdr.MapValue(obj.PayrollRemittanceID, 1)
            rdr.MapValue(obj.PayrollRemittanceNumber, 2)
            rdr.MapValue(obj.StartDate, 3)
            rdr.MapValue(obj.StopDate, 4)
            rdr.MapValue(obj.RemittanceType, 5)
            rdr.MapValue(obj.HSFRate, 6)
            rdr.MapValue(obj.TransactionID, 7)

            Return obj

        End Function

        '**********************************************************************
        ' QuickInsert 
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function QuickInsert(ByRef obj As clsGXPayrollRemittances) As clsGXPayrollRemittances

            ' Validation runs before Insert, so an invalid object gets no generated keys and
            ' nothing is written; the caller gets Nothing both for invalid input and for an insert
            ' that reports zero rows.
            If Not obj.IsValidForInsertUpdateGen Then
                Return Nothing
            End If

            If Insert(obj) > 0 Then
                Return obj
            Else
                Return Nothing
            End If

        End Function

        '**********************************************************************
        ' Returns a Hash Table for PayrollRemittances
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

            Dim ht As New Hashtable
            Dim obj As clsGXPayrollRemittances
            Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                ' Hashtable.Add throws on a duplicate key, so two rows with the same GetListKey
                ' value stop the load with an exception.
                ht.Add(obj.GetListKey(), obj)
            End While

            rdr.Close()
            Return ht

        End Function

        '**********************************************************************
        ' Returns an Array List for PayrollRemittances
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

            Dim al As New ArrayList
            Dim obj As clsGXPayrollRemittances
            Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                al.Add(obj)
            End While

            rdr.Close()
            Return al

        End Function

        '**********************************************************************
        ' Returns a Generic List of PayrollRemittances
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXPayrollRemittances)

            Dim l As New List(Of clsGXPayrollRemittances)
            Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

            While rdr.Read
                l.Add(MapToObject(rdr))
            End While

            rdr.Close()
            Return l

        End Function

        '**********************************************************************
        ' Returns a Generic List of PayrollRemittances with a row limit
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXPayrollRemittances)

            ' Works like GetList, but the three-argument GetSelectString caps the row count with
            ' TOP; without an ORDER BY, the database decides which rows come back.
            Dim l As New List(Of clsGXPayrollRemittances)
            Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

            While rdr.Read
                l.Add(MapToObject(rdr))
            End While

            rdr.Close()
            Return l

        End Function

        Public Shared Function GetListAll() As List(Of clsGXPayrollRemittances)

            Return GetList("", "")

        End Function

        '**********************************************************************
        ' Returns a Dictionary of for PayrollRemittances
        ' Created [Tuesday, July 22, 2008]
        '**********************************************************************
        Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXPayrollRemittances)

            Dim dict As New Dictionary(Of String, clsGXPayrollRemittances)
            Dim obj As clsGXPayrollRemittances
            Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                ' Dictionary.Add throws ArgumentException on a duplicate key, just as the
                ' Hashtable version does.
                dict.Add(obj.GetListKey(), obj)
            End While

            rdr.Close()
            Return dict

        End Function

        Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXPayrollRemittances)

            Return GetDictionary("", "")

        End Function

        Public Shared Function CountAll() As Integer

            Return Count("")

        End Function

        Public Shared Function GetByKey(ByVal strPayrollRemittanceID As String) As clsGXPayrollRemittances

            Dim obj As clsGXPayrollRemittances = Nothing
            Dim rdr As clsDbReader
            Dim strWhere As String = String.Empty

            ' An empty or Nothing ID returns Nothing without running a query.
            If strPayrollRemittanceID = String.Empty Then
                Return Nothing
            End If

            strWhere = "[PayrollRemittanceID] = " & utlData.DbString(strPayrollRemittanceID)
            rdr = GetDataReader(strWhere, "")

            ' The loop overwrites obj on each row, so if several rows share the key the last one
            ' read is returned, and obj stays Nothing when no row matches.
            While rdr.Read
                obj = MapToObject(rdr)
            End While

            rdr.Close()
            Return obj

        End Function

        Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXPayrollRemittances

            Dim obj As clsGXPayrollRemittances = Nothing
            Dim rdr As clsDbReader
            Dim strWhere As String = String.Empty

            ' Unlike GetByKey, there is no empty-string check here, so an empty RowID is still
            ' sent as a query.
            strWhere = "[RowID] = " & utlData.DbString(strRowID)
            rdr = GetDataReader(strWhere, "")

            While rdr.Read
                obj = MapToObject(rdr)
            End While

            rdr.Close()
            Return obj

        End Function

#End Region

#Region "Delete"

        Private Shared Function DeleteByKey(ByVal strPayrollRemittanceID As String) As Integer

            Dim strSQL As String
            strSQL = "DELETE FROM [PayrollRemittances] WHERE "
            strSQL = strSQL & "[PayrollRemittanceID] = " & utlData.DbString(strPayrollRemittanceID)

            DeleteByKey = glbConnections.Connection.Execute(strSQL)

        End Function

        ''' <summary>
        ''' Only obj.PayrollRemittanceID is used; the other fields of obj have no effect on which
        ''' row is removed.
        ''' </summary>
        Public Shared Function Delete(ByRef obj As clsGXPayrollRemittances) As Integer

            Delete = DeleteByKey(obj.PayrollRemittanceID)

        End Function


        Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

            Dim obj As clsGXPayrollRemittances

            ' The matching rows are read into a list first, and each is then deleted by its key in
            ' a separate statement. The result is the sum of the counts from Delete, starting from
            ' the function variable's default of 0, so a filter that matches nothing returns 0.
            For Each obj In GetList(strWhere, "")
                DeleteWhere = DeleteWhere + Delete(obj)
            Next

        End Function

        Public Shared Function DeleteAll() As Integer

            ' An empty filter selects every row, so this deletes the whole table one row at a
            ' time.
            DeleteAll = DeleteWhere("")

        End Function

#End Region

#End Region

#Region "Foreign Key Clauses"

#Region "Retrieval by TransactionID"

        '----- m:1 dependent

        Public Shared Function CountByTransactionID(ByVal strTransactionID As String) As Integer

            ' The value goes through DbStringFK, the same helper Insert and Update use for this
            ' column.
            Return glbConnections.Connection.Count("[PayrollRemittances]", "[TransactionID] = " & utlData.DbStringFK(strTransactionID))

        End Function

        Public Shared Function GetListByTransactionID(ByVal strTransactionID As String) As List(Of clsGXPayrollRemittances)

            Return GetList("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")

        End Function

        Public Shared Function GetDictionaryByTransactionID(ByVal strTransactionID As String) As Dictionary(Of String, clsGXPayrollRemittances)

            Return GetDictionary("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")

        End Function

#End Region

#Region "Delete by TransactionID"

        ''' <summary>
        ''' Goes through DeleteWhere, so the matching rows are loaded first and then deleted one by
        ''' one by PayrollRemittanceID.
        ''' </summary>
        Public Shared Function DeleteByTransactionID(ByVal strTransactionID As String) As Integer

            Return DeleteWhere("[TransactionID] = " & utlData.DbStringFK(strTransactionID))

        End Function

#End Region

#End Region

#Region "Custom Code For Payroll Remittances"

        Public Shared Function GetNextRemitNumber(ByVal intRemittanceType As mgrGXStatic.genmPayrollRemittanceType, ByVal dtmStopDate As Date) As Integer

            ' The window is the whole calendar year of dtmStopDate. Only remittances of this type
            ' that stop inside that year count toward the maximum.
            Dim startDate As New Date(dtmStopDate.Year, 1, 1)
            Dim stopDate As New Date(dtmStopDate.Year, 12, 31)

            ' Both bounds are inclusive and are built as dates at midnight, January 1 and December
            ' 31 of dtmStopDate's year.
            Dim sql As String = "SELECT MAX([PayrollRemittanceNumber]) FROM [PayrollRemittances] " & _
                                "WHERE [RemittanceType] = " & utlData.DbString(intRemittanceType) & _
                                " AND [StopDate] >= " & utlData.DbString(startDate) & _
                                " And [StopDate] <= " & utlData.DbString(stopDate)

            ' Adds one to the current maximum and never returns less than 1: a maximum of 4 gives
            ' 5, and a result of 0 from GetItemInteger gives 1.
            Return Math.Max(glbConnections.Connection.GetItemInteger(sql) + 1, 1)

        End Function

        Public Shared Function GetListByType(ByVal intRemittanceType As mgrGXStatic.genmPayrollRemittanceType) As List(Of clsGXPayrollRemittances)

            ' Sorted by number and then by start date, so remittances that share a number appear
            ' in start-date order.
            Return GetList("[RemittanceType] = " & utlData.DbString(intRemittanceType), "PayrollRemittanceNumber, StartDate")

        End Function

        Public Shared Function GetLastRemitDate() As Date

            ' Looks across all remittance types, unlike the type-filtered queries around it.
            Return glbConnections.Connection.GetItemDateTime("SELECT MAX([StopDate]) FROM [PayrollRemittances]")

        End Function

        Public Shared Function GetLastByTypeBeforeDate(ByVal intRemittanceType As mgrGXStatic.genmPayrollRemittanceType, ByVal dteDate As Date) As clsGXPayrollRemittances

            Dim strWhere As String
            strWhere = "[RemittanceType] = " & utlData.DbString(intRemittanceType)
            ' The date bound is inclusive, so a remittance that stops exactly on dteDate can be
            ' returned.
            strWhere = strWhere & " AND [StopDate] <= " & utlData.DbString(dteDate)

            Dim l As List(Of clsGXPayrollRemittances)
            ' All matching rows are loaded with the newest StopDate first, and only the first one
            ' is used; Nothing comes back when no row matches.
            l = GetList(strWhere, "[StopDate] DESC")

            If l.Count > 0 Then Return l(0)
            Return Nothing

        End Function

#End Region

    End Class

#End Region

End Namespace
