' Reads and writes rows of the EnterpriseSplits table by building SQL text and running it on the
' shared glbConnections.Connection. Each row links an AccountID to an EnterpriseID with a Percent.
' Every read goes through GetSelectString, which fixes the column order that MapToObject relies on
' when it turns reader rows into clsGXEnterpriseSplits objects. The list, dictionary, hashtable
' and single-row lookups all wrap that pair. Update and delete find a row by the AccountID and
' EnterpriseID pair, not by RowID. Bulk deletes load the matching rows first and then delete each
' one through Delete.
Imports System.Collections
Imports System.Collections.Generic

Namespace AEDB

Friend Class prvGXEnterpriseSplits

    ''' <summary>
    ''' When the object has no RowID, one is taken from the connection's GetGuid, so the caller's
    ''' object carries the key that was written. The two key columns go through DbStringFK, while
    ''' RowID and Percent go through DbString. Returns whatever Execute reports, and QuickInsert
    ''' treats a value above zero as success.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXEnterpriseSplits) As Integer
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid()
        End If

        Dim sSQL As String = "INSERT INTO [EnterpriseSplits] ("
        sSQL = sSQL & "[RowID],"
        sSQL = sSQL & "[AccountID],"
        sSQL = sSQL & "[EnterpriseID],"
        sSQL = sSQL & "[Percent]) VALUES ("
        sSQL = sSQL & utlData.DbString(obj.RowID) & ","
        sSQL = sSQL & utlData.DbStringFK(obj.AccountID) & ","
        sSQL = sSQL & utlData.DbStringFK(obj.EnterpriseID) & ","
        sSQL = sSQL & utlData.DbString(obj.Percent) & ");"
        Return (glbConnections.Connection.Execute(sSQL))
    End Function

    ''' <summary>
    ''' Only Percent is rewritten. AccountID and EnterpriseID pick the row through GetPkWhereClause,
    ''' so changing either on the object makes the update aim at a different pair rather than move
    ''' the row.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXEnterpriseSplits) As Integer
        Dim sSQL As String = "UPDATE [EnterpriseSplits] SET "
        sSQL = sSQL & "[Percent] = " & utlData.DbString(obj.Percent)
        sSQL = sSQL & GetPkWhereClause(obj)
        Return (glbConnections.Connection.Execute(sSQL))
    End Function

    ''' <summary>
    ''' Builds the plain select and swaps its leading "SELECT " for a TOP clause; that prefix is
    ''' seven characters, hence Substring(7). So "SELECT [RowID], ..." becomes "SELECT TOP(" plus
    ''' the count as DbString formats it plus ") [RowID], ...".
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim sSQL As String = GetSelectString(strWhere, strOrderBy)
        sSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & sSQL.Substring(7)
        Return (sSQL)
    End Function

    ''' <summary>
    ''' The column order here is the ordinal order 0 to 3 that MapToObject reads. An empty strWhere
    ''' or strOrderBy leaves out its clause, so "" for both selects every row in no stated order.
    ''' strWhere is inserted as raw SQL text.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim sSQL As String = "SELECT "
        sSQL = sSQL & "[RowID], [AccountID], [EnterpriseID], [Percent] "
        sSQL = sSQL & "FROM [EnterpriseSplits]"
        If (Len(strWhere) > 0) Then
            sSQL = sSQL & " WHERE " & strWhere
        End If
        If (Len(strOrderBy) > 0) Then
            sSQL = sSQL & " ORDER BY " & strOrderBy
        End If
        Return (sSQL)
    End Function

    ''' <summary>
    ''' True when at least one row has this AccountID and EnterpriseID pair. These are the same
    ''' columns GetPkWhereClause uses, so it tells whether Update or Delete on such an object would
    ''' find a row.
    ''' </summary>
    Public Shared Function Exists(ByVal strAccountID As String, ByVal strEnterpriseID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[AccountID] = " & utlData.DbString(strAccountID) & " AND "
        strWhere = strWhere & "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        Return (Count(strWhere) > 0)
    End Function

    ''' <summary>
    ''' strWhere is raw condition text handed to the connection's Count; CountAll passes an empty
    ''' string.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return (glbConnections.Connection.Count("[EnterpriseSplits]", strWhere))
    End Function

    ''' <summary>
    ''' Starts with a space and WHERE so Update can append it straight after its SET list.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXEnterpriseSplits) As String
        Dim strWhere As String = " WHERE "
        strWhere = strWhere & "[AccountID] = " & utlData.DbString(obj.AccountID) & " AND "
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
    ''' Ordinals 0 to 3 match the column list in GetSelectString; adding or reordering a column
    ''' there needs the same change here.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXEnterpriseSplits
        Dim newObj As New clsGXEnterpriseSplits
        rdr.MapValue(newObj.RowID, 0)
        rdr.MapValue(newObj.AccountID, 1)
        rdr.MapValue(newObj.EnterpriseID, 2)
        rdr.MapValue(newObj.Percent, 3)
        Return (newObj)
    End Function

    ''' <summary>
    ''' Returns Nothing without touching the database when IsValidForInsertUpdateGen fails, and
    ''' Nothing when Insert returns zero or less. Otherwise it returns the same object, now holding
    ''' any RowID that Insert assigned.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXEnterpriseSplits) As clsGXEnterpriseSplits
        If Not obj.IsValidForInsertUpdateGen() Then Return Nothing
        If Insert(obj) > 0 Then
            Return obj
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Keys each row by its GetListKey value; Hashtable.Add throws on a duplicate key, and the
    ''' Finally block still closes the reader.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim result As New Hashtable
      
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read()
                Dim item As clsGXEnterpriseSplits = MapToObject(rdr)
                result.Add(item.GetListKey(), item)
            End While
        Finally
            rdr.Close()
        End Try
      
        Return (result)
    End Function

    ''' <summary>
    ''' Collects every row the select returns, in strOrderBy order, into an untyped ArrayList.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim result As New ArrayList
      
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            Dim item As clsGXEnterpriseSplits = MapToObject(rdr)
            result.Add(item)
        End While
        rdr.Close()
      
        Return (result)
    End Function

    ''' <summary>
    ''' Base for DeleteWhere, GetListAll and the ByAccountID and ByEnterpriseID helpers; no matching
    ''' rows give an empty list, not Nothing.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXEnterpriseSplits)
        Dim result As New List(Of clsGXEnterpriseSplits)
      
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            result.Add(MapToObject(rdr))
        End While
        rdr.Close()
      
        Return (result)
    End Function

    ''' <summary>
    ''' Caps the result at intRows rows through the TOP form of the select; with an empty
    ''' strOrderBy, which rows come back is left to the database.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXEnterpriseSplits)
        Dim result As New List(Of clsGXEnterpriseSplits)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read()
            result.Add(MapToObject(rdr))
        End While
        rdr.Close()

        Return (result)
    End Function

    Public Shared Function GetListAll() As List(Of clsGXEnterpriseSplits)
        Return (GetList("", ""))
    End Function

    ''' <summary>
    ''' Typed counterpart of GetHashTable; Dictionary.Add also throws on a repeated GetListKey
    ''' value, and Finally closes the reader either way.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXEnterpriseSplits)
        Dim result As New Dictionary(Of String, clsGXEnterpriseSplits)
      
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read()
                Dim item As clsGXEnterpriseSplits = MapToObject(rdr)
                result.Add(item.GetListKey(), item)
            End While
        Finally
            rdr.Close()
        End Try
      
        Return (result)
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXEnterpriseSplits)
        Return (GetDictionary("", ""))
    End Function

    Public Shared Function CountAll() As Integer
        Return (Count(""))
    End Function

    ''' <summary>
    ''' Returns Nothing without a query when either part of the key is empty. If several rows match,
    ''' the loop overwrites newObj each time, so the last row read wins; no match gives Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strAccountID As String, ByVal strEnterpriseID As String) As clsGXEnterpriseSplits
        Dim newObj As clsGXEnterpriseSplits = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        If (strAccountID = String.Empty) Then
            Return (Nothing)
        End If
        If (strEnterpriseID = String.Empty) Then
            Return (Nothing)
        End If
        strWhere = "[AccountID] = " & utlData.DbString(strAccountID) & " AND "
        strWhere = strWhere & "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        rdr = GetDataReader(strWhere, "")
        While (rdr.Read())
            newObj = MapToObject(rdr)
        End While
        rdr.Close()
        Return (newObj)
    End Function

    ''' <summary>
    ''' Unlike GetByKey there is no empty-string check, so an empty RowID is still queried; the same
    ''' last-row-wins loop applies.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXEnterpriseSplits
        Dim newObj As clsGXEnterpriseSplits = Nothing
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
    ''' Private, so other code deletes through Delete, which passes the object's key pair.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strAccountID As String, ByVal strEnterpriseID As String) As Integer
        Dim sSQL As String = "DELETE FROM [EnterpriseSplits] WHERE "
        sSQL = sSQL & "[AccountID] = " & utlData.DbString(strAccountID) & " AND "
        sSQL = sSQL & "[EnterpriseID] = " & utlData.DbString(strEnterpriseID)
        Return (glbConnections.Connection.Execute(sSQL))
    End Function

    Public Shared Function Delete(ByRef obj As clsGXEnterpriseSplits) As Integer
        Return (DeleteByKey(obj.AccountID, obj.EnterpriseID))
    End Function

    ''' <summary>
    ''' Loads the matching rows, then deletes each one by its AccountID and EnterpriseID and sums
    ''' what Execute returns; three rows each reporting 1 give 3. An empty strWhere deletes every
    ''' row, which is how DeleteAll works.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim iResult As Integer
        For Each item As clsGXEnterpriseSplits In GetList(strWhere, "")
            iResult += Delete(item)
        Next
        Return (iResult)
    End Function

    Public Shared Function DeleteAll() As Integer
        Return (DeleteWhere(""))
    End Function

    ''' <summary>
    ''' Unlike Count, the filter value here is built with DbStringFK, the same formatting Insert
    ''' uses for this column.
    ''' </summary>
    Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
        Return (glbConnections.Connection.Count("[EnterpriseSplits]", "[AccountID] = " & utlData.DbStringFK(strAccountID)))
    End Function

    Public Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXEnterpriseSplits)
        Return (GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), ""))
    End Function

    Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXEnterpriseSplits)
        Return (GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), ""))
    End Function

    Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
        Return (DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID)))
    End Function

    Public Shared Function CountByEnterpriseID(ByVal strEnterpriseID As String) As Integer
        Return (glbConnections.Connection.Count("[EnterpriseSplits]", "[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID)))
    End Function

    Public Shared Function GetListByEnterpriseID(ByVal strEnterpriseID As String) As List(Of clsGXEnterpriseSplits)
        Return (GetList("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID), ""))
    End Function

    Public Shared Function GetDictionaryByEnterpriseID(ByVal strEnterpriseID As String) As Dictionary(Of String, clsGXEnterpriseSplits)
        Return (GetDictionary("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID), ""))
    End Function

    Public Shared Function DeleteByEnterpriseID(ByVal strEnterpriseID As String) As Integer
        Return (DeleteWhere("[EnterpriseID] = " & utlData.DbStringFK(strEnterpriseID)))
    End Function

    ''' <summary>
    ''' Counts one enterprise's rows whose Percent is not zero; rows with 0, 25 and 75 give 2.
    ''' </summary>
    Public Shared Function CountByNonZero(ByVal strEnterpriseID As String) As Integer
        Return (Count("[EnterpriseID] = " & utlData.DbString(strEnterpriseID) & " AND [Percent] <> " & utlData.DbString(0D)))
    End Function

    ''' <summary>
    ''' An empty ID list returns an empty dictionary without a query, which also keeps the IN list
    ''' from being empty. Otherwise each ID is formatted with DbString and joined into the IN
    ''' clause. The grouped query yields one row per AccountID with its Percent summed across the
    ''' listed enterprises, so 40 in one and 60 in another gives 100. GetStringDecimalDictionary
    ''' turns those rows into the result.
    ''' </summary>
    Public Shared Function GetAccountsSplitsSummaryDictionary(ByVal lstEnterpriseIDs As List(Of String)) As Dictionary(Of String, Decimal)
        Dim enterpriseIds As String = String.Empty
        If (lstEnterpriseIDs.Count = 0) Then
            Return (New Dictionary(Of String, Decimal))
        Else
            Dim str As String
            For Each strEnterprise As String In lstEnterpriseIDs
                ' A comma precedes every value except the first, giving a list
                ' such as x,y,z for the IN clause.
                If (enterpriseIds <> String.Empty) Then
                    enterpriseIds = enterpriseIds & ","
                End If
                enterpriseIds = enterpriseIds & utlData.DbString(strEnterprise)
            Next
            str = "SELECT "
            str = str & "    [AccountId], SUM([Percent]) "
            str = str & "FROM  "
            str = str & "    [EnterpriseSplits] "
            str = str & "WHERE  "
            str = str & "    [EnterpriseID] IN (" & enterpriseIds & ")  "
            str = str & "GROUP BY  "
            str = str & "    [AccountID] "
            Return (glbConnections.Connection.GetStringDecimalDictionary(str))
        End If
    End Function

End Class
End Namespace
