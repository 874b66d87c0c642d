Imports System
Imports System.Data.SqlServerCe

Namespace AEDB

#Region "Class prvGXMemorizedTransactionDetails : Provides data access methods on [MemorizedTransactionDetails] table"
Friend Class prvGXMemorizedTransactionDetails

    #Region "Standard Insert, Update, Delete and Count Methods"

    Public Shared Function Insert(ByRef obj as clsGXMemorizedTransactionDetails) as Integer

        Dim intReturnValue as Integer
        Dim strSQL As String

        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
        If obj.MemorizedTransactionDetailID = String.Empty Then obj.MemorizedTransactionDetailID = glbConnections.Connection.GetGuid

        strSQL = "INSERT INTO [MemorizedTransactionDetails] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[MemorizedTransactionDetailID],"
        strSQL = strSQL & "[MemorizedTransactionID],"
        strSQL = strSQL & "[SortOrder],"
        strSQL = strSQL & "[TransactionDetailType],"
        strSQL = strSQL & "[AccountID],"
        strSQL = strSQL & "[ContactID],"
        strSQL = strSQL & "[Description],"
        strSQL = strSQL & "[Quantity],"
        strSQL = strSQL & "[Amount],"
        strSQL = strSQL & "[TaxCode],"
        strSQL = strSQL & "[GSTUsed],"
        strSQL = strSQL & "[PSTUsed],"
        strSQL = strSQL & "[GSTAmount],"
        strSQL = strSQL & "[PSTAmount],"
        strSQL = strSQL & "[AddPST],"
        strSQL = strSQL & "[AmountWithoutPST]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.MemorizedTransactionDetailID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.MemorizedTransactionID) & ","
        strSQL = strSQL & utlData.DbString(obj.SortOrder) & ","
        strSQL = strSQL & utlData.DbString(obj.TransactionDetailType) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.AccountID) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.ContactID) & ","
        strSQL = strSQL & utlData.DbString(obj.Description) & ","
        strSQL = strSQL & utlData.DbString(obj.Quantity) & ","
        strSQL = strSQL & utlData.DbString(obj.Amount) & ","
        strSQL = strSQL & utlData.DbString(obj.TaxCode) & ","
        strSQL = strSQL & utlData.DbString(obj.GSTUsed) & ","
        strSQL = strSQL & utlData.DbString(obj.PSTUsed) & ","
        strSQL = strSQL & utlData.DbString(obj.GSTAmount) & ","
        strSQL = strSQL & utlData.DbString(obj.PSTAmount) & ","
        strSQL = strSQL & utlData.DbString(obj.AddPST) & ","
        strSQL = strSQL & utlData.DbString(obj.AmountWithoutPST) & ");"

        intReturnValue = glbConnections.Connection.Execute(strSQL)
        Return intReturnValue

    End Function

    Public Shared Function Update(ByRef obj As clsGXMemorizedTransactionDetails) As Integer

        Dim intReturnValue As Integer
        Dim strSQL As String

        strSQL = "UPDATE [MemorizedTransactionDetails] SET "
        strSQL = strSQL & "[MemorizedTransactionID] = " & utlData.DbStringFK(obj.MemorizedTransactionID) & ","
        strSQL = strSQL & "[SortOrder] = " & utlData.DbString(obj.SortOrder) & ","
        strSQL = strSQL & "[TransactionDetailType] = " & utlData.DbString(obj.TransactionDetailType) & ","
        strSQL = strSQL & "[AccountID] = " & utlData.DbStringFK(obj.AccountID) & ","
        strSQL = strSQL & "[ContactID] = " & utlData.DbStringFK(obj.ContactID) & ","
        strSQL = strSQL & "[Description] = " & utlData.DbString(obj.Description) & ","
        strSQL = strSQL & "[Quantity] = " & utlData.DbString(obj.Quantity) & ","
        strSQL = strSQL & "[Amount] = " & utlData.DbString(obj.Amount) & ","
        strSQL = strSQL & "[TaxCode] = " & utlData.DbString(obj.TaxCode) & ","
        strSQL = strSQL & "[GSTUsed] = " & utlData.DbString(obj.GSTUsed) & ","
        strSQL = strSQL & "[PSTUsed] = " & utlData.DbString(obj.PSTUsed) & ","
        strSQL = strSQL & "[GSTAmount] = " & utlData.DbString(obj.GSTAmount) & ","
        strSQL = strSQL & "[PSTAmount] = " & utlData.DbString(obj.PSTAmount) & ","
        strSQL = strSQL & "[AddPST] = " & utlData.DbString(obj.AddPST) & ","
        strSQL = strSQL & "[AmountWithoutPST] = " & utlData.DbString(obj.AmountWithoutPST)

        strSQL = strSQL & GetPkWhereClause(obj)

        intReturnValue = glbConnections.Connection.Execute(strSQL)
        Return intReturnValue

    End Function

    Private shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String

        Dim strSQL As String
        strSQL = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL

    End Function

    Private shared Function GetSelectString(strWhere As String, strOrderBy As String) As String

        Dim strSQL As String
        strSQL = "SELECT "
        strSQL = strSQL & "[RowID], [MemorizedTransactionDetailID], [MemorizedTransactionID], [SortOrder], [TransactionDetailType], [AccountID], [ContactID], [Description], [Quantity], [Amount], [TaxCode], [GSTUsed], [PSTUsed], [GSTAmount], [PSTAmount], [AddPST], [AmountWithoutPST] "
        strSQL = strSQL & "FROM [MemorizedTransactionDetails]"

        If Len(strWhere) > 0 Then strSQL = strSQL & " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL = strSQL & " ORDER BY " & strOrderBy
        return strSQL

    End Function

    Public Shared Function [Exists](strMemorizedTransactionDetailID as String) As Boolean

        Dim strWhere As String = String.Empty
        strWhere = "[MemorizedTransactionDetailID] = " & utlData.DbString(strMemorizedTransactionDetailID)
        Return Count(strWhere) > 0

    End Function

    Public Shared Function Count(strWhere As String) As Integer

        Return glbConnections.Connection.Count("[MemorizedTransactionDetails]", strWhere)

    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXMemorizedTransactionDetails) As String

        Dim strWhere As String
        strWhere = " WHERE "
        strWhere = strWhere & "[MemorizedTransactionDetailID] = " & utlData.DbString(obj.MemorizedTransactionDetailID)
        return strWhere

    End Function

    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

    End Function

    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function

    Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet

        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function

    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXMemorizedTransactionDetails

        Dim obj As New clsGXMemorizedTransactionDetails
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.MemorizedTransactionDetailID, 1)
        rdr.MapValue(obj.MemorizedTransactionID, 2)
        rdr.MapValue(obj.SortOrder, 3)
        rdr.MapValue(obj.TransactionDetailType, 4)
        rdr.MapValue(obj.AccountID, 5)
        rdr.MapValue(obj.ContactID, 6)
        rdr.MapValue(obj.Description, 7)
        rdr.MapValue(obj.Quantity, 8)
        rdr.MapValue(obj.Amount, 9)
        rdr.MapValue(obj.TaxCode, 10)
        rdr.MapValue(obj.GSTUsed, 11)
        rdr.MapValue(obj.PSTUsed, 12)
        rdr.MapValue(obj.GSTAmount, 13)
        rdr.MapValue(obj.PSTAmount, 14)
        rdr.MapValue(obj.AddPST, 15)
        rdr.MapValue(obj.AmountWithoutPST, 16)
        Return obj

    End Function

    Public Shared Function QuickInsert(ByRef obj As clsGXMemorizedTransactionDetails) As clsGXMemorizedTransactionDetails

        If Not obj.IsValidForInsertUpdateGen() Then
            Return Nothing
        Else
            If Insert(obj) > 0 Then
                Return obj
            Else
                Return Nothing
            End If
        End If

    End Function

    Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable

        Dim htbItems As New Hashtable
        Dim obj As clsGXMemorizedTransactionDetails
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            htbItems.Add(obj.GetListKey, obj)
        End While
        rdr.Close()
        Return htbItems

    End Function

    Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList

        Dim arrItems As New ArrayList
        Dim obj As clsGXMemorizedTransactionDetails
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            arrItems.Add(obj)
        End While
        rdr.Close()
        Return arrItems

    End Function

    Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXMemorizedTransactionDetails)

        Dim lstItems As New List(Of clsGXMemorizedTransactionDetails)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            lstItems.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return lstItems

    End Function

    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXMemorizedTransactionDetails)

        Dim lstItems As New List(Of clsGXMemorizedTransactionDetails)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            lstItems.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return lstItems

    End Function

    Public Shared Function GetListAll() As List(Of clsGXMemorizedTransactionDetails)

        Return GetList("", "[SortOrder]")

    End Function

    Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXMemorizedTransactionDetails)

        Dim dicItems As New Dictionary(Of String, clsGXMemorizedTransactionDetails)
        Dim obj As clsGXMemorizedTransactionDetails
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj = MapToObject(rdr)
            dicItems.Add(obj.GetListKey, obj)
        End While
        rdr.Close()
        Return dicItems

    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXMemorizedTransactionDetails)

        Return GetDictionary("", "[SortOrder]")

    End Function

    Public Shared Function CountAll() As Integer

        Return Count("")

    End Function

    Public Shared Function GetByKey(strMemorizedTransactionDetailID As String) As clsGXMemorizedTransactionDetails

        Dim obj As clsGXMemorizedTransactionDetails = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strMemorizedTransactionDetailID = String.Empty Then
            Return Nothing
        Else
            strWhere = "[MemorizedTransactionDetailID] = " & utlData.DbString(strMemorizedTransactionDetailID)
            rdr = GetDataReader(strWhere, "")
            While rdr.Read
                obj = MapToObject(rdr)
            End While
            rdr.Close()
            Return obj
        End If

    End Function

    Public Shared Function GetByRowID(strRowID As String) As clsGXMemorizedTransactionDetails

        Dim obj As clsGXMemorizedTransactionDetails = Nothing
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

    Private Shared Function DeleteByKey(strMemorizedTransactionDetailID As String) As Integer

        Dim intReturnValue As Integer
        Dim strSQL As String

        strSQL = "DELETE FROM [MemorizedTransactionDetails] WHERE "
        strSQL = strSQL & "[MemorizedTransactionDetailID] = " & utlData.DbString(strMemorizedTransactionDetailID)

        intReturnValue = glbConnections.Connection.Execute(strSQL)
        Return intReturnValue

    End Function

    Public Shared Function Delete(ByRef obj As clsGXMemorizedTransactionDetails) As Integer

        Dim intReturnValue As Integer = DeleteByKey(obj.MemorizedTransactionDetailID)
        Return intReturnValue

    End Function

    Public Shared Function DeleteWhere(strWhere As String) As Integer

        Dim intCount As Integer
        For Each obj As clsGXMemorizedTransactionDetails In GetList(strWhere, "")
            intCount = intCount + Delete(obj)
        Next
        Return intCount

    End Function

    Public Shared Function DeleteAll() As Integer

        Return DeleteWhere("")

    End Function

    #End Region

    Public Shared Function CountByMemorizedTransactionID(strMemorizedTransactionID As String) As Integer

        Return glbConnections.Connection.Count("[MemorizedTransactionDetails]", "[MemorizedTransactionID] = " & utlData.DbStringFK(strMemorizedTransactionID))

    End Function

    Public Shared Function GetListByMemorizedTransactionID(strMemorizedTransactionID As String) As List(Of clsGXMemorizedTransactionDetails)

        Return GetList("[MemorizedTransactionID] = " & utlData.DbStringFK(strMemorizedTransactionID), "[SortOrder]")

    End Function

    Public Shared Function GetDictionaryByMemorizedTransactionID(strMemorizedTransactionID As String) As Dictionary(Of String, clsGXMemorizedTransactionDetails)

        Return GetDictionary("[MemorizedTransactionID] = " & utlData.DbStringFK(strMemorizedTransactionID), "")

    End Function

    Public Shared Function DeleteByMemorizedTransactionID(strMemorizedTransactionID As String) As Integer

        Return DeleteWhere("[MemorizedTransactionID] = " & utlData.DbStringFK(strMemorizedTransactionID))

    End Function

    Public Shared Function CountByAccountID(strAccountID As String) As Integer

        Return glbConnections.Connection.Count("[MemorizedTransactionDetails]", "[AccountID] = " & utlData.DbStringFK(strAccountID))

    End Function

    Public Shared Function GetListByAccountID(strAccountID As String) As List(Of clsGXMemorizedTransactionDetails)

        Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "[SortOrder]")

    End Function

    Public Shared Function GetDictionaryByAccountID(strAccountID As String) As Dictionary(Of String, clsGXMemorizedTransactionDetails)

        Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")

    End Function

    Public Shared Function DeleteByAccountID(strAccountID As String) As Integer

        Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))

    End Function

    Public Shared Function CountByContactID(strContactID As String) As Integer

        Return glbConnections.Connection.Count("[MemorizedTransactionDetails]", "[ContactID] = " & utlData.DbStringFK(strContactID))

    End Function

    Public Shared Function GetListByContactID(strContactID As String) As List(Of clsGXMemorizedTransactionDetails)

        Return GetList("[ContactID] = " & utlData.DbStringFK(strContactID), "[SortOrder]")

    End Function

    Public Shared Function GetDictionaryByContactID(strContactID As String) As Dictionary(Of String, clsGXMemorizedTransactionDetails)

        Return GetDictionary("[ContactID] = " & utlData.DbStringFK(strContactID), "")

    End Function

    Public Shared Function DeleteByContactID(strContactID As String) As Integer

        Return DeleteWhere("[ContactID] = " & utlData.DbStringFK(strContactID))

    End Function

    End Class
#End Region
End Namespace
