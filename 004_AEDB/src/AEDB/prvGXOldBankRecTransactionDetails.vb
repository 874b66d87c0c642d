' Reads and writes rows of the OldBankRecTransactionDetails table by building SQL text from a
' clsGXOldBankRecTransactionDetails object and passing it to the shared glbConnections.Connection.
' GetSelectString sets the nine-column order that MapToObject depends on, and every list,
' dictionary, hashtable and single-row lookup goes through it with a different filter. Insert and
' Update return the affected-row count from Execute. Delete removes only this table's row, so
' DeleteWhere and the ByX deletes load the matching rows first and delete them one at a time.
Option Strict Off
Namespace AEDB
Class prvGXOldBankRecTransactionDetails

    ''' <summary>
    ''' Fills in missing keys, then inserts one row and returns the affected-row count; QuickInsert
    ''' treats anything above zero as success.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXOldBankRecTransactionDetails) As Integer
        Dim intRowsAffected As Integer
        Dim strSql As String

        ' Generated keys are written back onto obj so the caller can read them after the call;
        ' keys already set are kept.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid()
        End If

        If obj.OldTransactionDetailID = String.Empty Then
            obj.OldTransactionDetailID = glbConnections.Connection.GetGuid()
        End If

        ' The nine column names and the nine values below must stay in the same order.
        strSql = "INSERT INTO [OldBankRecTransactionDetails] ("
        strSql &= "[RowID],"
        strSql &= "[OldTransactionDetailID],"
        strSql &= "[OldTransactionID],"
        strSql &= "[TransactionDetailType],"
        strSql &= "[AccountID],"
        strSql &= "[Description],"
        strSql &= "[Amount],"
        strSql &= "[Column],"
        strSql &= "[ItemClearedOnBankRec]) VALUES ("
        strSql &= utlData.DbString(obj.RowID) & ","
        strSql &= utlData.DbString(obj.OldTransactionDetailID) & ","
        ' The two link columns, OldTransactionID and AccountID, go through DbStringFK, as they do
        ' in Update and the ByX filters.
        strSql &= utlData.DbStringFK(obj.OldTransactionID) & ","
        strSql &= utlData.DbString(obj.TransactionDetailType) & ","
        strSql &= utlData.DbStringFK(obj.AccountID) & ","
        strSql &= utlData.DbString(obj.Description) & ","
        strSql &= utlData.DbString(obj.Amount) & ","
        strSql &= utlData.DbString(obj.Column) & ","
        strSql &= utlData.DbString(obj.ItemClearedOnBankRec) & ");"

        intRowsAffected = glbConnections.Connection.Execute(strSql)

        Return intRowsAffected

    End Function

    ''' <summary>
    ''' Rewrites every column except RowID and OldTransactionDetailID for the row matched by
    ''' GetPkWhereClause; a result of 0 means no row had that key.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXOldBankRecTransactionDetails) As Integer
        Dim intRowsAffectedd As Integer
        Dim strSql As String

        strSql = "UPDATE [OldBankRecTransactionDetails] SET "
        strSql &= "[OldTransactionID] = " & utlData.DbStringFK(obj.OldTransactionID) & ","
        strSql &= "[TransactionDetailType] = " & utlData.DbString(obj.TransactionDetailType) & ","
        strSql &= "[AccountID] = " & utlData.DbStringFK(obj.AccountID) & ","
        strSql &= "[Description] = " & utlData.DbString(obj.Description) & ","
        strSql &= "[Amount] = " & utlData.DbString(obj.Amount) & ","
        strSql &= "[Column] = " & utlData.DbString(obj.Column) & ","
        strSql &= "[ItemClearedOnBankRec] = " & utlData.DbString(obj.ItemClearedOnBankRec)
        ' The appended clause begins with " WHERE ", so no separator is needed after the last SET
        ' assignment.
        strSql &= GetPkWhereClause(obj)

        intRowsAffectedd = glbConnections.Connection.Execute(strSql)

        Return intRowsAffectedd

    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        '
        'This private method is used to add the proper number of rows filter
        'to the SELECT statement.
        '
        Dim strSql As String = GetSelectString(strWhere, strOrderBy)

        ' Substring(7) removes "SELECT " from the base statement so that TOP(n) can be inserted;
        ' with intRows = 10 this gives "SELECT TOP(10) [RowID], ...".
        strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)
        Return strSql

    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        '
        'This private method contains the base SQL statement for both strongly typed and
        'datareader based select statements including any joins to other classes
        'that are needed.
        '
        Dim strSql As String = "SELECT "
        strSql &= "[RowID], [OldTransactionDetailID], [OldTransactionID], [TransactionDetailType], [AccountID], [Description], [Amount], [Column], [ItemClearedOnBankRec] "
        strSql &= "FROM [OldBankRecTransactionDetails]"

        ' An empty filter or sort leaves out its clause, so GetListAll and GetDictionaryAll read
        ' every row unsorted.
        If Len(strWhere) > 0 Then
            strSql = strSql & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSql = strSql & " ORDER BY " & strOrderBy
        End If

        Return strSql

    End Function

    ''' <summary>
    ''' True when at least one row has this OldTransactionDetailID; it counts rows and does not load
    ''' them.
    ''' </summary>
    Public Shared Function Exists(ByVal strOldTransactionDetailID As String) As Boolean

        Dim strWhere As String = String.Empty

        strWhere = "[OldTransactionDetailID] = " & utlData.DbString(strOldTransactionDetailID)
        Return Count(strWhere) > 0

    End Function

    ''' <summary>
    ''' strWhere is raw SQL with no WHERE keyword; an empty string counts the whole table, as
    ''' CountAll does.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer

        Return glbConnections.Connection.Count("[OldBankRecTransactionDetails]", strWhere)

    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXOldBankRecTransactionDetails) As String
        Dim strWhere As String = " WHERE "
        strWhere &= "[OldTransactionDetailID] = " & utlData.DbString(obj.OldTransactionDetailID)
        Return strWhere
    End Function

    ''' <summary>
    ''' The caller must close the returned reader; the collection methods below close it after the
    ''' read loop.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Ordinals 0 to 8 follow the column order in GetSelectString (0 is RowID, 8 is
    ''' ItemClearedOnBankRec), so a change to the column list means renumbering here.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXOldBankRecTransactionDetails
        Dim obj As New clsGXOldBankRecTransactionDetails
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.OldTransactionDetailID, 1)
        rdr.MapValue(obj.OldTransactionID, 2)
        rdr.MapValue(obj.TransactionDetailType, 3)
        rdr.MapValue(obj.AccountID, 4)
        rdr.MapValue(obj.Description, 5)
        rdr.MapValue(obj.Amount, 6)
        rdr.MapValue(obj.Column, 7)
        rdr.MapValue(obj.ItemClearedOnBankRec, 8)
        Return obj
    End Function

    ''' <summary>
    ''' Returns Nothing if IsValidForInsertUpdateGen fails or Insert affects no rows; otherwise
    ''' returns obj with any generated keys filled in.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXOldBankRecTransactionDetails) As clsGXOldBankRecTransactionDetails
        If (Not obj.IsValidForInsertUpdateGen()) Then
            Return Nothing
        End If

        If Insert(obj) > 0 Then
            Return obj
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Hashtable.Add throws if two rows give the same GetListKey.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim ht As New Hashtable
        Dim rdr As clsDbReader
        Dim obj As clsGXOldBankRecTransactionDetails
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            ht.Add(obj.GetListKey, obj)
        End While
        rdr.Close()
        Return ht
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim al As New ArrayList
        Dim rdr As clsDbReader
        Dim obj As clsGXOldBankRecTransactionDetails
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            al.Add(obj)
        End While
        rdr.Close()
        Return al
    End Function


    ''' <summary>
    ''' Returns mapped rows in reader order, or an empty list when nothing matches.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXOldBankRecTransactionDetails)
        Dim List As New List(Of clsGXOldBankRecTransactionDetails)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            List.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return List
    End Function


    ''' <summary>
    ''' Capped at intRows rows through the TOP form of GetSelectString.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXOldBankRecTransactionDetails)
        Dim List As New List(Of clsGXOldBankRecTransactionDetails)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            List.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return List
    End Function



    ''' <summary>
    ''' No sort is applied, so row order is whatever the database returns.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXOldBankRecTransactionDetails)
        Dim List As New List(Of clsGXOldBankRecTransactionDetails)
        List = GetList("", "")
        Return List
    End Function

    ''' <summary>
    ''' Dictionary.Add throws if two rows share a GetListKey.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        Dim dt As New Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        Dim rdr As clsDbReader
        Dim obj As clsGXOldBankRecTransactionDetails
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            dt.Add(obj.GetListKey, obj)
        End While
        rdr.Close()
        Return dt
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        Dim dt As New Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        dt = GetDictionary("", "")
        Return dt
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' An empty key returns Nothing without a query; if several rows matched, the loop keeps the
    ''' last one read.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strOldTransactionDetailID As String) As clsGXOldBankRecTransactionDetails
        Dim obj As clsGXOldBankRecTransactionDetails = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strOldTransactionDetailID = String.Empty Then
            Return Nothing
        End If

        strWhere = "[OldTransactionDetailID] = " & utlData.DbString(strOldTransactionDetailID)
        rdr = GetDataReader(strWhere, "")

        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' No empty check here, so the query always runs; returns Nothing when nothing matches.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXOldBankRecTransactionDetails
        Dim obj As clsGXOldBankRecTransactionDetails = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, "")

        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' Private, so public deletes go through Delete and DeleteWhere.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strOldTransactionDetailID As String) As Integer
        Dim intRowsAffected As Integer
        Dim strSql As String

        strSql = "DELETE FROM [OldBankRecTransactionDetails] WHERE "
        strSql &= "[OldTransactionDetailID] = " & utlData.DbString(strOldTransactionDetailID)

        intRowsAffected = glbConnections.Connection.Execute(strSql)

        Return intRowsAffected
    End Function

    ''' <summary>
    ''' Deletes only this row by OldTransactionDetailID and returns the affected-row count.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXOldBankRecTransactionDetails) As Integer

        Return DeleteByKey(obj.OldTransactionDetailID)

    End Function

    ''' <summary>
    ''' Loads the matching rows and deletes each by key, summing the counts; with an empty filter
    ''' every row is deleted.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim rowCount As Integer
        Dim obj As clsGXOldBankRecTransactionDetails

        For Each obj In GetList(strWhere, "")
            rowCount += Delete(obj)
        Next

        Return rowCount
    End Function

    Public Shared Function DeleteAll() As Integer

        Return DeleteWhere("")
    End Function
    ''' <summary>
    ''' The count, list, dictionary and delete helpers for OldTransactionID and AccountID format the
    ''' key with DbStringFK, as Insert and Update do.
    ''' </summary>
    Public Shared Function CountByOldTransactionID(ByVal strOldTransactionID As String) As Integer
        Return glbConnections.Connection.Count("[OldBankRecTransactionDetails]", "[OldTransactionID] = " & utlData.DbStringFK(strOldTransactionID))
    End Function

    ''' <summary>
    ''' No sort is passed, so the order is whatever the database returns.
    ''' </summary>
    Public Shared Function GetListByOldTransactionID(ByVal strOldTransactionID As String) As List(Of clsGXOldBankRecTransactionDetails)
        Return GetList("[OldTransactionID] = " & utlData.DbStringFK(strOldTransactionID), "")
    End Function

    Public Shared Function GetDictionaryByOldTransactionID(ByVal strOldTransactionID As String) As Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        Return GetDictionary("[OldTransactionID] = " & utlData.DbStringFK(strOldTransactionID), "")
    End Function

    ''' <summary>
    ''' Deletes row by row through DeleteWhere rather than with one DELETE statement, and returns
    ''' the total count.
    ''' </summary>
    Public Shared Function DeleteByOldTransactionID(ByVal strOldTransactionID As String) As Integer
        Return DeleteWhere("[OldTransactionID] = " & utlData.DbStringFK(strOldTransactionID))
    End Function

    Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
        Return glbConnections.Connection.Count("[OldBankRecTransactionDetails]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function

    Public Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXOldBankRecTransactionDetails)
        Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function

    Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function

    ''' <summary>
    ''' Same row-by-row delete as DeleteByOldTransactionID, filtered on AccountID.
    ''' </summary>
    Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
        Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function
End Class
End Namespace
