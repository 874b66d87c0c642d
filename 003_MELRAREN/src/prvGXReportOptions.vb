' Saves and loads clsGXReportOptions objects in the ReportOptions table by building SQL text and
' running it through the shared helper glbConnections.Connection, so every statement joins that
' helper's transaction while one is live. Values are placed into the text by utlData.DbString.
' Every read shares one SELECT whose column order (RowID, ReportType, ReportSettings) MapToObject
' relies on by position. ReportType serves as the key for update, delete, Exists and GetByKey,
' while RowID is a GUID filled in on insert and used only for lookups.
Option Strict Off
Option Explicit On

Imports GARDENIA
Imports System.Data.SqlServerCe
Imports System.Collections.Generic

''' <summary>
''' All members are Shared and act on the one shared connection; no instance state exists.
''' </summary>
Friend Class prvGXReportOptions

#Region "  Public Methods  "

    '--------------------------------------------------------------------------------
    ' Inserts a row into the database
    '--------------------------------------------------------------------------------
    Public Shared Function Insert(ByRef obj As clsGXReportOptions) As Integer

        ' The object gets a fresh GUID before the insert, so the caller's instance holds the RowID
        ' that was stored.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If

        Dim strSql As String = "INSERT INTO [ReportOptions] ("

        strSql = strSql & "[RowID],"
        strSql = strSql & "[ReportType],"
        strSql = strSql & "[ReportSettings]) VALUES ("

        strSql = strSql & utlData.DbString(obj.RowID) & ","
        strSql = strSql & utlData.DbString(obj.ReportType) & ","
        strSql = strSql & utlData.DbString(obj.ReportSettings) & ");"

        ' Returns the affected row count from the helper's Execute, 1 for a successful insert.
        Return glbConnections.Connection.Execute(strSql)

    End Function

    '--------------------------------------------------------------------------------
    ' Updates a row in the database
    '--------------------------------------------------------------------------------
    Public Shared Function Update(ByRef obj As clsGXReportOptions) As Integer

        ' Only ReportSettings is written; rows are matched by ReportType, so the call returns 0
        ' when no row has that type and more than 1 when several do.
        Dim strSql As String

        strSql = "UPDATE [ReportOptions] SET "
        strSql = strSql & "[ReportSettings] = " & utlData.DbString(obj.ReportSettings)

        strSql = strSql & GetPkWhereClause(obj)

        Return glbConnections.Connection.Execute(strSql)

    End Function

#End Region

#Region "  Private Methods  "

    '--------------------------------------------------------------------------------
    ' Creates a "select" string based on the criteria passed in
    '--------------------------------------------------------------------------------
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        ' Builds the plain SELECT, then cuts its first seven characters, "SELECT ", and puts a TOP
        ' clause in their place. For example, "SELECT [RowID], ..." becomes "SELECT TOP(n)
        ' [RowID], ...", with n rendered by utlData.DbString. This relies on the other overload
        ' starting with exactly "SELECT ".
        Dim strSql As String = GetSelectString(strWhere, strOrderBy)

        strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

        Return strSql

    End Function

    '--------------------------------------------------------------------------------
    ' Creates a "select" string based on the criteria passed in
    '--------------------------------------------------------------------------------
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSql As String

        ' Column positions 0, 1 and 2 here must match the indexes used in MapToObject.
        strSql = "SELECT "

        strSql = strSql & "[RowID], "
        strSql = strSql & "[ReportType], "
        strSql = strSql & "[ReportSettings] "
        strSql = strSql & "FROM [ReportOptions]"


        ' An empty or Nothing condition or sort order is left out, so the query returns the whole
        ' table in the database's own order.
        If Len(strWhere) > 0 Then
            strSql = strSql & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSql = strSql & " ORDER BY " & strOrderBy
        End If

        Return strSql

    End Function

    '--------------------------------------------------------------------------------
    ' Returns true if this object exists in the database
    '--------------------------------------------------------------------------------
    Public Shared Function Exists(ByVal intReportType As Integer) As Boolean

        ' True when any row has this report type, whether one row or several.
        Dim strWhere As String = String.Empty

        strWhere = "[ReportType] = " & utlData.DbString(intReportType)

        Return (Count(strWhere) > 0)

    End Function

    '--------------------------------------------------------------------------------
    ' Returns true if this object exists in the database by RowID
    '--------------------------------------------------------------------------------
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' Requires exactly one matching row, so both zero and duplicate RowIDs give False.
        Return (glbConnections.Connection.Count("[ReportOptions]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
    End Function


    '--------------------------------------------------------------------------------
    ' Returns the number of records meeting the where condition
    '--------------------------------------------------------------------------------
    Public Shared Function Count(ByVal strWhere As String) As Integer
        ' An empty condition counts the whole table.
        Return glbConnections.Connection.Count("[ReportOptions]", strWhere)
    End Function

    '--------------------------------------------------------------------------------
    ' Given an object, returns a "where" string to retrieve the object from the 
    ' database
    '--------------------------------------------------------------------------------
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXReportOptions) As String
        ' The leading space is needed because this text is appended straight after the SET clause
        ' in Update.
        Return " WHERE " & "[ReportType] = " & utlData.DbString(obj.ReportType)
    End Function

    '--------------------------------------------------------------------------------
    ' Returns a reader based on the criteria passed in
    '--------------------------------------------------------------------------------
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

        Dim sSql As String = GetSelectString(strWhere, strOrderBy)

        Return glbConnections.Connection.GetDataReader(sSql)

    End Function


    '--------------------------------------------------------------------------------
    ' Returns a reader based on the criteria passed in
    '--------------------------------------------------------------------------------
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        ' Same as the two-argument overload, but limited to at most intRows rows.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    '--------------------------------------------------------------------------------
    ' Returns a dataset based on the criteria passed in
    '--------------------------------------------------------------------------------
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As Data.DataSet
        Dim sSql As String = GetSelectString(strWhere, strOrderBy)
        Return glbConnections.Connection.GetDataset(sSql)
    End Function

    '--------------------------------------------------------------------------------
    ' Given a reader, returns an object
    '--------------------------------------------------------------------------------
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXReportOptions

        Dim obj As New clsGXReportOptions

        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.ReportType, 1)
            rdr.MapValue(.ReportSettings, 2)
        End With

        Return obj

    End Function

    '--------------------------------------------------------------------------------
    ' Returns a collection of objects
    '--------------------------------------------------------------------------------
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim rdr As clsDbReader
        Dim ht As Hashtable = New Hashtable
        Dim obj As clsGXReportOptions

        rdr = GetDataReader(strWhere, strOrderBy)

        Try
            Do While rdr.Read()
                obj = MapToObject(rdr)
                ht.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try

        Return ht

    End Function

    '--------------------------------------------------------------------------------
    ' Returns an collection of objects
    '--------------------------------------------------------------------------------
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim rdr As clsDbReader
        Dim al As ArrayList = New ArrayList

        rdr = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read()
            al.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return al

    End Function

    '--------------------------------------------------------------------------------
    ' Returns an collection of objects
    '--------------------------------------------------------------------------------
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXReportOptions)

        Dim rdr As clsDbReader
        Dim al As List(Of clsGXReportOptions) = New List(Of clsGXReportOptions)

        rdr = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read()
            al.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return al

    End Function

    '--------------------------------------------------------------------------------
    ' Returns an collection of objects
    '--------------------------------------------------------------------------------
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXReportOptions)

        Dim rdr As clsDbReader
        Dim al As List(Of clsGXReportOptions) = New List(Of clsGXReportOptions)

        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        Do While rdr.Read()
            al.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return al

    End Function

    '--------------------------------------------------------------------------------
    ' Returns a list of all objects
    '--------------------------------------------------------------------------------
    Public Shared Function GetListAll() As List(Of clsGXReportOptions)
        Return GetList("", "")
    End Function

    '--------------------------------------------------------------------------------
    ' Returns an collection of objects, with the list key as the key
    '--------------------------------------------------------------------------------
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXReportOptions)

        Dim rdr As clsDbReader
        Dim d As Dictionary(Of String, clsGXReportOptions) = New Dictionary(Of String, clsGXReportOptions)
        Dim obj As clsGXReportOptions

        rdr = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read()
            obj = MapToObject(rdr)
            d.Add(obj.GetListKey, obj)
        Loop

        rdr.Close()

        Return d

    End Function
    '--------------------------------------------------------------------------------
    ' Returns a dictionary of all objects, with the list key as the key
    '--------------------------------------------------------------------------------
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXReportOptions)
        Return GetDictionary("", "")
    End Function

    '--------------------------------------------------------------------------------
    ' Returns the number of records in the database
    '--------------------------------------------------------------------------------
    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    '--------------------------------------------------------------------------------
    ' Returns an object given the key values
    '--------------------------------------------------------------------------------
    Public Shared Function GetByKey(ByVal intReportType As Integer) As clsGXReportOptions

        Dim strWhere As String = String.Empty
        Dim rdr As clsDbReader
        Dim obj As clsGXReportOptions = Nothing

        strWhere = "[ReportType] = " & utlData.DbString(intReportType)

        rdr = GetDataReader(strWhere, "")

        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj

    End Function
    '--------------------------------------------------------------------------------
    ' Returns an object, given the RowID
    '--------------------------------------------------------------------------------
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXReportOptions

        Dim strWhere As String = String.Empty
        Dim rdr As clsDbReader
        Dim obj As clsGXReportOptions = Nothing

        strWhere = "[RowID] = " & utlData.DbString(strRowID)

        rdr = GetDataReader(strWhere, "")

        Do While rdr.Read()
            obj = MapToObject(rdr)
        Loop

        rdr.Close()

        Return obj

    End Function

    '--------------------------------------------------------------------------------
    ' Deletes a row from the database
    '--------------------------------------------------------------------------------
    Private Shared Function DeleteByKey(ByVal intReportType As Integer) As Integer

        Dim strSql As String = "DELETE FROM [ReportOptions] WHERE "

        strSql = strSql & "[ReportType] = " & utlData.DbString(intReportType)

        Return glbConnections.Connection.Execute(strSql)

    End Function

    '--------------------------------------------------------------------------------
    ' Deletes an object from the database
    '--------------------------------------------------------------------------------
    Public Shared Function Delete(ByRef obj As clsGXReportOptions) As Integer
        Return DeleteByKey(obj.ReportType)
    End Function

    '--------------------------------------------------------------------------------
    ' Deletes from the database based on the criteria passed in
    '--------------------------------------------------------------------------------
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        For Each obj As clsGXReportOptions In GetList(strWhere, "")
            DeleteWhere = DeleteWhere + Delete(obj)
        Next
    End Function

    '--------------------------------------------------------------------------------
    ' Deletes all records from the database
    '--------------------------------------------------------------------------------
    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

#End Region

End Class
