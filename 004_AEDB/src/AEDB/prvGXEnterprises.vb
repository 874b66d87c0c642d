' Reads and writes rows of the Enterprises table by building SQL text and running it on
' glbConnections.Connection. Each row holds an EnterpriseID, a Description, Notes and an IsActive
' flag. GetSelectString fixes the column order that MapToObject reads by ordinal, and every list,
' dictionary and single-row lookup runs that select and maps each row. Update and delete find a
' row by EnterpriseID, while RowID is used only for the GetByRowID lookup. The full and active
' listings are sorted by Description.
Imports System.Collections
Imports System.Collections.Generic

Namespace AEDB

Friend Class prvGXEnterprises

    ''' <summary>
    ''' Fills RowID and EnterpriseID with GUIDs from the connection when either is empty, so the
    ''' caller's object holds the keys that were written. The result of Execute is returned, and
    ''' QuickInsert treats a value above zero as success.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXEnterprises) As Integer
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid()
        End If

        If obj.EnterpriseID = String.Empty Then
            obj.EnterpriseID = glbConnections.Connection.GetGuid()
        End If

        Dim sSQL As String = "INSERT INTO [Enterprises] ("
        sSQL = sSQL & "[RowID],"
        sSQL = sSQL & "[EnterpriseID],"
        sSQL = sSQL & "[Description],"
        sSQL = sSQL & "[Notes],"
        sSQL = sSQL & "[IsActive]) VALUES ("
        sSQL = sSQL & utlData.DbString(obj.RowID) & ","
        sSQL = sSQL & utlData.DbString(obj.EnterpriseID) & ","
        sSQL = sSQL & utlData.DbString(obj.Description) & ","
        sSQL = sSQL & utlData.DbString(obj.Notes) & ","
        sSQL = sSQL & utlData.DbString(obj.IsActive) & ");"
        Return (glbConnections.Connection.Execute(sSQL))
    End Function

    ''' <summary>
    ''' Rewrites Description, Notes and IsActive on the row with the object's EnterpriseID; RowID
    ''' and EnterpriseID themselves are never changed here.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXEnterprises) As Integer
        Dim sSQL As String = "UPDATE [Enterprises] SET "
        sSQL = sSQL & "[Description] = " & utlData.DbString(obj.Description) & ","
        sSQL = sSQL & "[Notes] = " & utlData.DbString(obj.Notes) & ","
        sSQL = sSQL & "[IsActive] = " & utlData.DbString(obj.IsActive)
        sSQL = sSQL & GetPkWhereClause(obj)
        Return (glbConnections.Connection.Execute(sSQL))
    End Function

    ''' <summary>
    ''' Swaps the leading "SELECT " for "SELECT TOP(n) " and keeps the rest of the plain select;
    ''' that prefix is seven characters, hence Substring(7).
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim sSQL As String = GetSelectString(strWhere, strOrderBy)
        sSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & sSQL.Substring(7)
        Return (sSQL)
    End Function

    ''' <summary>
    ''' Columns 0 to 4 here are the ordinals MapToObject reads. An empty strWhere or strOrderBy
    ''' drops its clause, and strWhere is inserted as raw SQL text.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim sSQL As String = "SELECT "
        sSQL = sSQL & "[RowID], [EnterpriseID], [Description], [Notes], [IsActive] "
        sSQL = sSQL & "FROM [Enterprises]"
        If (Len(strWhere) > 0) Then
            sSQL = sSQL & " WHERE " & strWhere
        End If
        If (Len(strOrderBy) > 0) Then
            sSQL = sSQL & " ORDER BY " & strOrderBy
        End If
        Return (sSQL)
    End Function

    ''' <summary>
    ''' Checks EnterpriseID alone, the same column GetPkWhereClause uses, so true means Update or
    ''' Delete on an object with this ID would find a row.
    ''' </summary>
    Public Shared Function Exists(ByVal strEnterpriseID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        Return (Count(strWhere) > 0)
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return (glbConnections.Connection.Count("[Enterprises]", strWhere))
    End Function

    ''' <summary>
    ''' The leading space lets Update append this straight after its SET list.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEnterprises) As String
        Dim strWhere As String = " WHERE "
        strWhere = strWhere & "[EnterpriseID] = " & utlData.DbString(obj.EnterpriseID)
        Return (strWhere)
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return (glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy)))
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return (glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows)))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return (glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy)))
    End Function

    ''' <summary>
    ''' These ordinals must stay in step with the column list in GetSelectString; reordering one
    ''' without the other maps values into the wrong properties.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEnterprises
        Dim newObj As New clsGXEnterprises
        rdr.MapValue(newObj.RowID, 0)
        rdr.MapValue(newObj.EnterpriseID, 1)
        rdr.MapValue(newObj.Description, 2)
        rdr.MapValue(newObj.Notes, 3)
        rdr.MapValue(newObj.IsActive, 4)
        Return (newObj)
    End Function

    ''' <summary>
    ''' Returns Nothing with no query when IsValidForInsertUpdateGen fails, and Nothing when Insert
    ''' returns zero or less. Otherwise it returns the object itself, with any GUIDs that Insert
    ''' filled in.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXEnterprises) As clsGXEnterprises
        If Not obj.IsValidForInsertUpdateGen() Then Return Nothing
        If Insert(obj) > 0 Then
            Return obj
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' A repeated GetListKey value makes Hashtable.Add throw; the Finally block still closes the
    ''' reader.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim result As New Hashtable
      
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read()
                Dim item As clsGXEnterprises = MapToObject(rdr)
                result.Add(item.GetListKey(), item)
            End While
        Finally
            rdr.Close()
        End Try
      
        Return (result)
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim result As New ArrayList
      
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            Dim item As clsGXEnterprises = MapToObject(rdr)
            result.Add(item)
        End While
        rdr.Close()
      
        Return (result)
    End Function

    ''' <summary>
    ''' Base for GetListAll, GetListActive and DeleteWhere; no matches give an empty list rather
    ''' than Nothing.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEnterprises)
        Dim result As New List(Of clsGXEnterprises)
      
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            result.Add(MapToObject(rdr))
        End While
        rdr.Close()
      
        Return (result)
    End Function

    ''' <summary>
    ''' Limits the result to intRows rows via the TOP select; without strOrderBy, which rows are
    ''' kept is left to the database.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXEnterprises)
        Dim result As New List(Of clsGXEnterprises)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read()
            result.Add(MapToObject(rdr))
        End While
        rdr.Close()

        Return (result)
    End Function

    ''' <summary>
    ''' Every row, sorted by Description, where the Splits counterpart applies no order.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXEnterprises)
        Return (GetList("", "[Description]"))
    End Function

    ''' <summary>
    ''' Dictionary.Add throws on a repeated GetListKey value; the reader is closed in Finally either
    ''' way.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEnterprises)
        Dim result As New Dictionary(Of String, clsGXEnterprises)
      
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read()
                Dim item As clsGXEnterprises = MapToObject(rdr)
                result.Add(item.GetListKey(), item)
            End While
        Finally
            rdr.Close()
        End Try
      
        Return (result)
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEnterprises)
        Return (GetDictionary("", "[Description]"))
    End Function

    Public Shared Function CountAll() As Integer
        Return (Count(""))
    End Function

    ''' <summary>
    ''' Returns Nothing without querying for an empty ID. If more than one row matched, the loop
    ''' would keep the last one read.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strEnterpriseID As String) As clsGXEnterprises
        Dim newObj As clsGXEnterprises = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        If (strEnterpriseID = String.Empty) Then
            Return (Nothing)
        End If
        strWhere = "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        rdr = GetDataReader(strWhere, "")
        While (rdr.Read())
            newObj = MapToObject(rdr)
        End While
        rdr.Close()
        Return (newObj)
    End Function

    ''' <summary>
    ''' Description is not the key, so several rows can match; the last one read is returned, or
    ''' Nothing when none match. An empty description is still queried.
    ''' </summary>
    Public Shared Function GetByDescription(ByVal strDescription As String) As clsGXEnterprises
        Dim newObj As clsGXEnterprises = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        strWhere = "[Description] = " & utlData.DbString(strDescription)
        rdr = GetDataReader(strWhere, "")
        While (rdr.Read())
            newObj = MapToObject(rdr)
        End While
        rdr.Close()
        Return (newObj)
    End Function

    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEnterprises
        Dim newObj As clsGXEnterprises = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        While (rdr.Read())
            newObj = MapToObject(rdr)
        End While
        rdr.Close()
        Return (newObj)
    End Function

    ''' <summary>
    ''' Private, so callers delete through Delete, which passes the object's EnterpriseID.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strEnterpriseID As String) As Integer
        Dim sSQL As String = "DELETE FROM [Enterprises] WHERE "
        sSQL = sSQL & "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        Return (glbConnections.Connection.Execute(sSQL))
    End Function

    Public Shared Function Delete(ByRef obj As clsGXEnterprises) As Integer
        Return (DeleteByKey(obj.EnterpriseID))
    End Function

    ''' <summary>
    ''' Loads the matching rows, then deletes each by EnterpriseID and sums what Execute returns. An
    ''' empty strWhere removes every row, which is how DeleteAll works.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim iResult As Integer
        For Each item As clsGXEnterprises In GetList(strWhere, "")
            iResult += Delete(item)
        Next
        Return (iResult)
    End Function

    Public Shared Function DeleteAll() As Integer
        Return (DeleteWhere(""))
    End Function

    ''' <summary>
    ''' Keeps rows whose IsActive equals True as DbString formats it, sorted by Description.
    ''' </summary>
    Public Shared Function GetListActive() As List(Of clsGXEnterprises)
        Return (GetList("[IsActive] = " & utlData.DbString(True), "[Description]"))
    End Function

End Class
End Namespace
