' Reads and writes rows of the OldBankRecTransactions table by building SQL text for the shared
' Connection and mapping each result row onto a clsGXOldBankRecTransactions object. Every read
' goes through GetSelectString and GetDataReader, and every reader row passes through MapToObject,
' so the column list and the mapping ordinals must stay in step. Updates, lookups and single
' deletes find the row by OldTransactionID. Deleting a transaction first removes its rows in
' OldBankRecTransactionDetails. DeleteOrphans works the other way, removing transactions that have
' no detail rows.
Imports AEDB.glbConnections
Imports AEDB.utlData

Namespace AEDB

' Class:    prvGXOldBankRecTransactions
' Parent:   clsGXOldBankRecTransactions
' Summary:  Table data access class
Friend Class prvGXOldBankRecTransactions

    ''' <summary>
    ''' Fills in any missing keys, then issues a single INSERT and returns whatever
    ''' Connection.Execute reports, which QuickInsert treats as success when it is above zero.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXOldBankRecTransactions) As _
        Int32

        ' Get the next rowid
        If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid

        ' Each empty key gets its own GetGuid call, and the object is changed in place, so after
        ' the call the caller holds the keys that were written.
        If obj.OldTransactionID = String.Empty Then obj.OldTransactionID = Connection.GetGuid

        ' The four columns listed here must be matched, in the same order, by the four values
        ' appended below.
        Dim strSQL As String = "INSERT INTO [OldBankRecTransactions] ("
        strSQL += "[RowID],"
        strSQL += "[OldTransactionID],"
        strSQL += "[TransactionDate],"
        strSQL += "[Reference]) VALUES ("
        strSQL += DbString(obj.RowID) & ","
        strSQL += DbString(obj.OldTransactionID) & ","
        strSQL += DbString(obj.TransactionDate) & ","
        strSQL += DbString(obj.Reference) & ");"

        Dim intReturn As Int32 = Connection.Execute(strSQL)

        Return intReturn

    End Function

    ''' <summary>
    ''' Rewrites only TransactionDate and Reference. RowID and OldTransactionID are left unchanged
    ''' because OldTransactionID is what the WHERE clause uses to locate the row.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXOldBankRecTransactions) As _
        Int32

        Dim strSQL As String = "UPDATE [OldBankRecTransactions] SET "
        strSQL += "[TransactionDate] = " & DbString(obj.TransactionDate) & ","
        strSQL += "[Reference] = " & DbString(obj.Reference)
        ' We only update using the primary key
        strSQL += GetPkWhereClause(obj)
        Dim intReturn As Int32 = Connection.Execute(strSQL)
        Return intReturn

    End Function

    ''' <summary>
    ''' Builds the plain SELECT first and then splices in TOP. Substring(7) cuts the seven
    ''' characters of "SELECT ", so "SELECT [RowID], ..." becomes "SELECT TOP(n) [RowID], ...". This
    ''' relies on the base string starting with exactly that prefix.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, _
    ByVal intRows As Integer) As String

        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        ' Append the top sections
        strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)

        Return strSQL

    End Function

    ''' <summary>
    ''' An empty or Nothing strWhere or strOrderBy adds no clause, since Len gives 0 for both.
    ''' Non-empty text is appended as raw SQL, so callers pass complete, already formatted
    ''' conditions.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSQL As String = "SELECT "
        strSQL += "[RowID], [OldTransactionID], [TransactionDate], [Reference] "
        strSQL += "FROM [OldBankRecTransactions]"
        If Len(strWhere) > 0 Then strSQL += " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL += " ORDER BY " & strOrderBy
        Return strSQL

    End Function

    ''' <summary>
    ''' Returns true when at least one row has the given OldTransactionID, using a count rather than
    ''' loading the row.
    ''' </summary>
    Public Shared Function Exists(ByVal strOldTransactionID As String) As Boolean

        Dim strWhere As String = String.Empty

        strWhere = "[OldTransactionID] = " & DbString(strOldTransactionID)

        Return (Count(strWhere) > 0)

    End Function

    Public Shared Function Count(ByVal strWhere As String) As Int32

        Return Connection.Count("[OldBankRecTransactions]", strWhere)

    End Function

    ''' <summary>
    ''' The leading space lets Update append this straight after its last SET assignment.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXOldBankRecTransactions) As String

        Dim strSQL As String = " WHERE "

        strSQL += "[OldTransactionID] = " & DbString(obj.OldTransactionID)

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
    ''' Ordinals 0 to 3 follow the column order written in GetSelectString; reordering either side
    ''' maps values into the wrong properties.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXOldBankRecTransactions

        Dim obj As New clsGXOldBankRecTransactions
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.OldTransactionID, 1)
            rdr.MapValue(.TransactionDate, 2)
            rdr.MapValue(.Reference, 3)
        End With
        Return obj

    End Function

    ''' <summary>
    ''' Returns Nothing both when validation fails and when Insert reports zero or fewer rows, so
    ''' callers cannot tell the two cases apart from the result.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXOldBankRecTransactions) As clsGXOldBankRecTransactions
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
    ''' Keys come from GetListKey on each object, and Hashtable.Add throws on a duplicate key. The
    ''' Finally block still closes the reader when that happens.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim hash As New Hashtable
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read()
                Dim obj As clsGXOldBankRecTransactions = MapToObject(rdr)
                hash.Add(obj.GetListKey(), obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return hash

    End Function

    ''' <summary>
    ''' Items keep the reader's row order, which is fixed only when strOrderBy is given.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim arr As New ArrayList
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            Dim obj As clsGXOldBankRecTransactions = MapToObject(rdr)
            arr.Add(obj)
        End While
        rdr.Close()
        Return arr

    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXOldBankRecTransactions)

        Dim lst As New List(Of clsGXOldBankRecTransactions)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            lst.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return lst

    End Function

    ''' <summary>
    ''' Same as GetList, but capped at intRows rows through the TOP form of GetSelectString.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, _
	ByVal intRows As Integer) As List(Of clsGXOldBankRecTransactions)

        Dim lst As New List(Of clsGXOldBankRecTransactions)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read()
            lst.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return lst

    End Function

    Public Shared Function GetListAll() As List(Of clsGXOldBankRecTransactions)

        Return GetList("", "")

    End Function

    ''' <summary>
    ''' A typed form of GetHashTable. Dictionary.Add also throws when two rows share a GetListKey
    ''' value, and the reader is closed either way.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXOldBankRecTransactions)

        Dim dct As New Dictionary(Of String, clsGXOldBankRecTransactions)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read()
                Dim obj As clsGXOldBankRecTransactions = MapToObject(rdr)
                dct.Add(obj.GetListKey(), obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return dct

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXOldBankRecTransactions)

        Return GetDictionary("", "")

    End Function

    Public Shared Function CountAll() As Int32

        Return Count("")

    End Function

    ''' <summary>
    ''' An empty key returns Nothing without touching the database. If several rows matched, the
    ''' loop would keep overwriting obj and return the last one; no match leaves obj as Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strOldTransactionID As String) As clsGXOldBankRecTransactions

        Dim obj As clsGXOldBankRecTransactions = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strOldTransactionID = String.Empty Then
            Return Nothing
        End If

        ' OldTransactionID
        strWhere = "[OldTransactionID] = " & DbString(strOldTransactionID)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read()
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj

    End Function

    ''' <summary>
    ''' Unlike GetByKey, there is no empty-string check, so an empty RowID still runs a query.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXOldBankRecTransactions

        Dim obj As clsGXOldBankRecTransactions = Nothing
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

    Private Shared Function DeleteByKey(ByVal strOldTransactionID As String) As Int32

        Dim strSQL As String = "DELETE FROM [OldBankRecTransactions] WHERE "
        strSQL += "[OldTransactionID] = " & DbString(strOldTransactionID)
        Dim intAffectedRows As Int32 = Connection.Execute(strSQL)

        Return intAffectedRows

    End Function

    ''' <summary>
    ''' Detail rows for this OldTransactionID are removed before the transaction row, so none are
    ''' left referring to a deleted transaction. The returned count comes from DeleteByKey alone and
    ''' does not include detail rows.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXOldBankRecTransactions) As _
        Int32

        ' Delete all OldBankRecTransactionDetails objects for that OldTransaction
        prvGXOldBankRecTransactionDetails.DeleteByOldTransactionID(obj.OldTransactionID)

        Dim rtn As Int32 = DeleteByKey(obj.OldTransactionID)

        Return rtn

    End Function

    ''' <summary>
    ''' Loads the matching rows and deletes them one at a time through Delete, so each one's details
    ''' go too. For example, three matches each returning 1 give 3. An empty strWhere matches every
    ''' row.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Int32

        Dim intCount As Int32
        For Each obj As clsGXOldBankRecTransactions In GetList(strWhere, "")
            intCount += Delete(obj)
        Next
        Return intCount
    End Function

    Public Shared Function DeleteAll() As Int32

        Return DeleteWhere("")

    End Function

#Region "FK methods"

#End Region

    ''' <summary>
    ''' Returns each transaction that has at least one detail row with the given AccountID. The IN
    ''' subquery yields each transaction once, even when several of its details match.
    ''' </summary>
    Public Shared Function GetListContainingAccount(ByVal strAccountID As String) As _
        List(Of clsGXOldBankRecTransactions)

        ' Build the where clause
        Dim strWhere As String = "[OldTransactionID] IN (SELECT [OldTransactionID] FROM [OldBankRecTransactionDetails] WHERE "
        strWhere += "[AccountID] = " & DbString(strAccountID) & ")"
        Return GetList(strWhere, "")

    End Function

    ''' <summary>
    ''' Removes transactions that have no rows in OldBankRecTransactionDetails. It returns nothing,
    ''' so callers get no count of removed rows.
    ''' </summary>
    Public Shared Sub DeleteOrphans()

        Dim strSQL As String = "DELETE FROM [OldBankRecTransactions] "
        strSQL += "WHERE NOT (EXISTS (SELECT NULL FROM [OldBankRecTransactionDetails] WHERE [OldBankRecTransactionDetails].[OldTransactionID] = [OldBankRecTransactions].[OldTransactionID]));"
        Connection.Execute(strSQL)

    End Sub

End Class

End Namespace
