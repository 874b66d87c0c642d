Option Strict Off
Option Explicit On

Imports System.Collections
Imports System.Collections.Generic
Imports System.Data
Imports Enterprises.BaseClasses
Imports Enterprises.BaseClasses.Data
Imports System.Data.SqlServerCe
Imports mgrGXStatic

Namespace AEDB
''' <summary>
''' All methods in this class are STATIC. 
''' </summary>
Friend Class prvGXReportFilterEnterprises

    ''' <summary>
    ''' Inserts a new clsGXReportFilterEnterprises object into the database.
    ''' </summary>
    Public Overloads Shared Function Insert(ByRef obj As clsGXReportFilterEnterprises) As Integer
        ' A row without a RowID gets a new GUID from the connection. It is written onto obj, so
        ' the caller holds the value that was stored.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

        Dim strInsertStatement As String

        strInsertStatement = "INSERT INTO [ReportFilterEnterprises] ("
        strInsertStatement &= "[RowID],"
        strInsertStatement &= "[ReportFilter],"
        strInsertStatement &= "[EnterpriseID]) VALUES ("

        strInsertStatement &= utlData.DbString(obj.RowID) & ","
        strInsertStatement &= utlData.DbString(obj.ReportFilter) & ","
        strInsertStatement &= utlData.DbStringFK(obj.EnterpriseID) & ");"


        Insert = glbConnections.Connection.Execute(strInsertStatement)

    End Function

    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strSelect As String = GetSelectString(strWhere, strOrderBy)
        ' "SELECT " is exactly seven characters, so Substring(7) strips it and splices the TOP
        ' clause in front of the column list. For intRows = 5 the query becomes "SELECT TOP(" +
        ' the formatted 5 + ") [RowID], ...". The base string in the other overload must keep
        ' starting with exactly "SELECT " for this to work.
        strSelect = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSelect.Substring(7)

        Return strSelect

    End Function

    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSelect As String = "SELECT "

        strSelect &= "[RowID], "
        strSelect &= "[ReportFilter], "
        strSelect &= "[EnterpriseID] "
        strSelect &= "FROM [ReportFilterEnterprises]"

        ' Len returns 0 for both Nothing and an empty string. Either one leaves out the WHERE
        ' clause, which is how the ...All methods reach the whole table.
        If Len(strWhere) > 0 Then
            strSelect = strSelect & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSelect = strSelect & " ORDER BY " & strOrderBy
        End If

        Return strSelect

    End Function

    ''' <summary>
    ''' Returns if a clsGXReportFilterEnterprises object exists in the database.
    ''' </summary>
    Public Overloads Shared Function Exists(ByVal intReportFilter As Integer, ByVal strEnterpriseID As String) As Boolean
        Dim strWhere As String = String.Empty

        strWhere = "[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND "
        strWhere = strWhere & "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)


        ' Existence is decided by a count over the ReportFilter and EnterpriseID pair, without
        ' reading the row.
        Exists = (Count(strWhere) > 0)
    End Function


    ''' <summary>
    ''' Returns the number of clsGXReportFilterEnterprises objects that match the passed in where clause.
    ''' </summary>
    Public Overloads Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[ReportFilterEnterprises]", strWhere)
    End Function

    Private Overloads Shared Function GetPkWhereClause(ByRef obj As clsGXReportFilterEnterprises) As String
        ' This clause carries its own leading " WHERE ". The strWhere arguments used elsewhere do
        ' not, because GetSelectString adds the keyword itself.
        Dim strWhere As String = " WHERE "
        strWhere = strWhere & "[ReportFilter] = " & utlData.DbString(obj.ReportFilter) & " AND "
        strWhere = strWhere & "[EnterpriseID] = " & utlData.DbString(obj.EnterpriseID)

        Return strWhere
    End Function

    ''' <summary>
    ''' Returns an open DbReader for the passed in where clause and order by.
    ''' </summary>
    Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    ''' <summary>
    ''' Returns a dataset for the passed in where clause and order by.
    ''' </summary>
    Public Overloads Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Take the values from the DbReader and maps them on to the business object.
    ''' </summary>
    Protected Overloads Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXReportFilterEnterprises
        Dim obj As New clsGXReportFilterEnterprises

        ' Ordinals 0 to 2 follow the column order built in GetSelectString. Reordering one without
        ' the other maps values onto the wrong properties.
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.ReportFilter, 1)
        rdr.MapValue(obj.EnterpriseID, 2)
        Return obj
    End Function

    ''' <summary>
    ''' If the record you are trying to insert does not validate, Nothing will be returned.
    ''' </summary>
    Public Overloads Shared Function QuickInsert(ByRef obj As clsGXReportFilterEnterprises) As clsGXReportFilterEnterprises
        Dim intErr As Integer

        If Not obj.IsValidForInsertUpdateGen Then
            Return Nothing
        End If

        intErr = Insert(obj)

        ' Only a positive Execute result counts as success. Zero or less returns Nothing, the same
        ' as a failed validation, so callers cannot tell the two cases apart.
        If intErr > 0 Then
            Return obj
        Else
            Return Nothing
        End If
    End Function


    ''' <summary>
    ''' Returns a hash table of clsGXReportFilterEnterprises objects.
    ''' </summary>
    Public Overloads Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim col As New Hashtable

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Dim obj As clsGXReportFilterEnterprises
        Do While rdr.Read()
            obj = MapToObject(rdr)
            ' Hashtable.Add throws ArgumentException when two rows give the same GetListKey, so
            ' that key must be unique across the selected rows.
            col.Add(obj.GetListKey(), obj)
        Loop

        rdr.Close()

        Return col
    End Function


    ''' <summary>
    ''' Returns an ArrayList of clsGXReportFilterEnterprises objects.
    ''' </summary>
    Public Overloads Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim col As New ArrayList

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Dim obj As clsGXReportFilterEnterprises
        Do While rdr.Read()
            obj = MapToObject(rdr)
            col.Add(obj)
        Loop

        rdr.Close()

        Return col
    End Function


    ''' <summary>
    ''' Returns a list of clsGXReportFilterEnterprises objects.
    ''' </summary>
    Public Overloads Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXReportFilterEnterprises)
        Dim col As New List(Of clsGXReportFilterEnterprises)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read()
            col.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return col
    End Function

    Public Overloads Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXReportFilterEnterprises)

        Dim col As New List(Of clsGXReportFilterEnterprises)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

        Do While rdr.Read()
            col.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return col

    End Function

    ''' <summary>
    ''' Returns a list of all clsGXReportFilterEnterprises objects.
    ''' </summary>
    Public Overloads Shared Function GetListAll() As List(Of clsGXReportFilterEnterprises)
        Return GetList("", "")
    End Function


    ''' <summary>
    ''' Returns a dictionary of clsGXReportFilterEnterprises objects.
    ''' </summary>
    Public Overloads Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXReportFilterEnterprises)
        Dim col As New Dictionary(Of String, clsGXReportFilterEnterprises)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Dim obj As clsGXReportFilterEnterprises
        Do While rdr.Read()
            obj = MapToObject(rdr)
            ' Dictionary.Add throws ArgumentException on a repeated GetListKey, so the key must be
            ' unique across the selected rows.
            col.Add(obj.GetListKey(), obj)
        Loop

        rdr.Close()

        Return col
    End Function

    ''' <summary>
    ''' Returns a dictionary of all clsGXReportFilterEnterprises objects.
    ''' </summary>
    Public Overloads Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXReportFilterEnterprises)
        Return GetDictionary("", "")
    End Function

    ''' <summary>
    ''' Returns the number of clsGXReportFilterEnterprises objects in the database.
    ''' </summary>
    Public Overloads Shared Function CountAll() As Integer
        Return Count("")
    End Function


    ''' <summary>
    ''' Returns one clsGXReportFilterEnterprises object based on the PK.
    ''' </summary>
    Public Overloads Shared Function GetByKey(ByVal intReportFilter As Integer, ByVal strEnterpriseID As String) As clsGXReportFilterEnterprises
        Dim obj As clsGXReportFilterEnterprises = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        ' An empty EnterpriseID returns Nothing without querying the database.
        If strEnterpriseID = String.Empty Then
            Return Nothing
        End If

        strWhere = "[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND "
        strWhere = strWhere & "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)

        rdr = GetDataReader(strWhere, "")
        ' If no row matches, obj stays Nothing. If several rows match, the last one read is
        ' returned.
        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj
    End Function

    ''' <summary>
    ''' Returns one clsGXReportFilterEnterprises object based on the RowID.
    ''' </summary>
    Public Overloads Shared Function GetByRowID(ByVal strRowID As String) As clsGXReportFilterEnterprises
        Dim obj As clsGXReportFilterEnterprises = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[RowID] = " & utlData.DbString(strRowID)

        rdr = GetDataReader(strWhere, "")
        ' Unlike GetByKey, there is no guard for an empty value, so an empty RowID is still sent
        ' as a query. With no match this returns Nothing.
        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj
    End Function

    Private Overloads Shared Function DeleteByKey(intReportFilter As Integer, strEnterpriseID As String) As Integer
        Dim strDelete As String

        strDelete = "DELETE FROM [ReportFilterEnterprises] WHERE "
        strDelete = strDelete & "[ReportFilter] = " & utlData.DbString(intReportFilter) & " AND "
        strDelete = strDelete & "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)

        DeleteByKey = glbConnections.Connection.Execute(strDelete)

    End Function

    ''' <summary>
    ''' Deletes the object from the database based on the PK.
    ''' </summary>
    Public Overloads Shared Function Delete(ByRef obj As clsGXReportFilterEnterprises) As Integer
        Return DeleteByKey(obj.ReportFilter, obj.EnterpriseID)
    End Function


    ''' <summary>
    ''' Deletes objects from the database based on a where clause.
    ''' </summary>
    Public Overloads Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim intErr As Integer

        ' GetList reads every matching row and closes its reader before any delete runs. Each row
        ' is then deleted by its ReportFilter and EnterpriseID pair, not by RowID. The return
        ' value is the sum of the Execute results. An empty strWhere matches, and so deletes,
        ' every row in the table.
        For Each obj As clsGXReportFilterEnterprises In GetList(strWhere, "")
            intErr = intErr + Delete(obj)
        Next

        DeleteWhere = intErr
    End Function


    ''' <summary>
    ''' Deletes all the records of the table. USE WITH CAUTION.
    ''' </summary>
    Public Overloads Shared Function DeleteAll() As Integer
        ' Passes an empty where clause, so every row is first read, then deleted one at a time.
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' Returns a count for the passed in EnterpriseID
    ''' </summary>
    Public Overloads Shared Function CountByEnterpriseID(ByVal strEnterpriseID As String) As Integer
        Return glbConnections.Connection.Count("[ReportFilterEnterprises]", "[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID))
    End Function

    ''' <summary>
    ''' Returns a list of clsGXReportFilterEnterprises objects for the passed in EnterpriseID.
    ''' </summary>
    Public Overloads Shared Function GetListByEnterpriseID(ByVal strEnterpriseID As String) As List(Of clsGXReportFilterEnterprises)
        Return GetList("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID), "")
    End Function

    ''' <summary>
    ''' Returns a dictionary of objects for the passed in EnterpriseID.
    ''' </summary>
    Public Overloads Shared Function GetDictionaryByEnterpriseID(ByVal strEnterpriseID As String) As Dictionary(Of String, clsGXReportFilterEnterprises)
        Return GetDictionary("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID), "")
    End Function

    ''' <summary>
    ''' Deletes objects from the database for a EnterpriseID.
    ''' </summary>
    Public Overloads Shared Function DeleteByEnterpriseID(ByVal strEnterpriseID As String) As Integer
        Return DeleteWhere("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID))
    End Function

    ''' <summary>
    ''' Returns a list of EnterpriseIDs for the given filter id.
    ''' </summary>
    Public Overloads Shared Function GetEnterpriseNumberListByFilterId(ByVal intFilterId As mgrGXStatic.genmEnterpriseListType) As List(Of String)

        Dim lRet As New List(Of String)
        ' The enum value is concatenated as it stands, so ReportFilter is compared with the enum's
        ' underlying number. The IDs come back sorted by EnterpriseID.
        For Each obj As clsGXReportFilterEnterprises In GetList("ReportFilter = " & intFilterId, "EnterpriseID")
            lRet.Add(obj.EnterpriseID)
        Next
        Return lRet

    End Function

    Public Overloads Shared Function DeleteByFilter(ByVal intFilterId As mgrGXStatic.genmEnterpriseListType) As Integer
        ' Compares ReportFilter with the enum's underlying number, as
        ' GetEnterpriseNumberListByFilterId does. Every enterprise row stored for that filter is
        ' removed one by one.
        Return DeleteWhere("ReportFilter = " & intFilterId)
    End Function

    Public Overloads Shared Function DeleteByAccountId(ByVal strAccountID As String) As Integer
        Return DeleteWhere("AccountID = " & utlData.DbString(strAccountID))
    End Function


End Class
End Namespace
