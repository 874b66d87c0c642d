' Reads, writes and deletes rows of the CapitalAssetFairMarketValues table by building SQL text
' and running it through glbConnections.Connection. A row is identified by the combination of
' Year, Month and CapitalAssetID: Update, Exists, GetByKey and the delete methods all build their
' conditions from those three, and Update can change only TotalValue. Every read goes through
' GetSelectString and MapToObject, which share one column order. The List, ArrayList, Hashtable
' and Dictionary variants differ only in the collection they fill. Deletes by condition first load
' the matching rows and then remove them one at a time by key.
Option Explicit On
Imports System
Imports System.Data.SqlClient
Namespace AEDB

    Friend Class prvGXCapitalAssetFairMarketValues


            ''''''''''''''''''''''''''''''''''''
            ' insert 
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function Insert(ByRef obj As clsGXCapitalAssetFairMarketValues) As Integer

                Dim intRowsAffected As Integer
                Dim strSQL As String

                ' Only RowID is generated when empty; Year, Month and CapitalAssetID form the
                ' row's key and must already be set by the caller.
                If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

                ' Columns and values must stay in the same order, five of each.
                strSQL = "INSERT INTO [CapitalAssetFairMarketValues] ("
                strSQL = strSQL & "[RowID],"
                strSQL = strSQL & "[Year],"
                strSQL = strSQL & "[Month],"
                strSQL = strSQL & "[CapitalAssetID],"
                strSQL = strSQL & "[TotalValue]) VALUES ("
                strSQL = strSQL & DbString(obj.RowID) & ","
                strSQL = strSQL & DbString(obj.Year) & ","
                strSQL = strSQL & DbString(obj.Month) & ","
                ' CapitalAssetID is written with DbStringFK here, as the ByCapitalAssetID methods
                ' also use. GetPkWhereClause, Exists, GetByKey and DeleteByKey format it with
                ' DbString instead.
                strSQL = strSQL & DbStringFK(obj.CapitalAssetID) & ","
                strSQL = strSQL & DbString(obj.TotalValue) & ");"

                intRowsAffected = glbConnections.Connection.Execute(strSQL)

                Return intRowsAffected
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' update 
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function Update(ByRef obj As clsGXCapitalAssetFairMarketValues) As Integer

                Dim intRowsAffected As Integer
                Dim strSQL As String

                ' Only TotalValue is written, and the three key fields of obj select the row.
                ' Changing Year, Month or CapitalAssetID on an object and then calling Update
                ' targets a different row, or none, rather than moving it. No cache is kept here,
                ' so nothing needs resetting.
                strSQL = "UPDATE [CapitalAssetFairMarketValues] SET "
                strSQL = strSQL & "[TotalValue] = " & DbString(obj.TotalValue)
                strSQL = strSQL & GetPkWhereClause(obj)

                intRowsAffected = glbConnections.Connection.Execute(strSQL)

                Return intRowsAffected
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetSelectString
            ''''''''''''''''''''''''''''''''''''
            Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

                Dim strSQL As String

                strSQL = GetSelectString(strWhere, strOrderBy)

                ' Replaces the leading "SELECT " (7 characters) of the plain query with the TOP
                ' form. For intRows = 10 the query begins with TOP and a DbString-formatted 10,
                ' while the rest, including WHERE and ORDER BY, is unchanged.
                strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)

                Return strSQL

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetSelectString
            ''''''''''''''''''''''''''''''''''''
            Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

                Dim strSQL As String

                strSQL = "SELECT "
                ' Column positions 0 to 4 here are the ordinals MapToObject reads, so the two must
                ' change together.
                strSQL = strSQL & "[RowID], [Year], [Month], [CapitalAssetID], [TotalValue] "
                strSQL = strSQL & "FROM [CapitalAssetFairMarketValues]"

                ' An empty or Nothing string omits the clause; GetListAll and DeleteAll rely on
                ' that to cover every row.
                If Len(strWhere) > 0 Then
                    strSQL = strSQL & " WHERE " & strWhere
                End If

                If Len(strOrderBy) > 0 Then
                    strSQL = strSQL & " ORDER BY " & strOrderBy
                End If

                Return strSQL

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' Exists
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function Exists(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strCapitalAssetID As String) As Boolean

                Dim strWhere As String = String.Empty

                ' This is the same three-part condition as GetPkWhereClause, so a True result
                ' means Update or Delete for these values will find a row.
                strWhere = "[Year] = " & DbString(intYear) & " AND "
                strWhere = strWhere & "[Month] = " & DbString(intMonth) & " AND "
                strWhere = strWhere & "[CapitalAssetID] = " & DbString(strCapitalAssetID)

                Return Count(strWhere) > 0

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' Count
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function Count(ByVal strWhere As String) As Integer
                ' The where text goes to the connection's Count unchanged; CountAll passes an
                ' empty one.
                Return glbConnections.Connection.Count("[CapitalAssetFairMarketValues]", strWhere)
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetPkWhereClause
            ''''''''''''''''''''''''''''''''''''
            Private Shared Function GetPkWhereClause(ByRef obj As clsGXCapitalAssetFairMarketValues) As String

                Dim strSQL As String

                strSQL = " WHERE "
                ' All three key fields are joined with AND, since together they single out one
                ' row.
                strSQL = strSQL & "[Year] = " & DbString(obj.Year) & " AND "
                strSQL = strSQL & "[Month] = " & DbString(obj.Month) & " AND "
                strSQL = strSQL & "[CapitalAssetID] = " & DbString(obj.CapitalAssetID)

                Return strSQL
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetDataReader
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

                ' Returns an open reader; the collection builders below close it after reading
                ' every row.
                GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetDataReader
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

                ' Row-limited variant, used by GetTopList.
                GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetDataSet
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As Data.DataSet

                ' Same select text as the readers, so the dataset columns follow GetSelectString's
                ' order.
                GetDataSet = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' MapToObject
            ''''''''''''''''''''''''''''''''''''
            Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCapitalAssetFairMarketValues

                Dim obj As New clsGXCapitalAssetFairMarketValues

                ' Ordinals 0 to 4 follow the column order in GetSelectString.
                rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.Year, 1)
        rdr.MapValue(obj.Month, 2)
        rdr.MapValue(obj.CapitalAssetID, 3)
        rdr.MapValue(obj.TotalValue, 4)

                Return obj

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' QuickInsert
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function QuickInsert(ByRef obj As clsGXCapitalAssetFairMarketValues) As clsGXCapitalAssetFairMarketValues

                ' Validation is left to the object's IsValidForInsertUpdateGen; an invalid object
                ' returns Nothing before any SQL runs.
                If obj.IsValidForInsertUpdateGen = False Then Return Nothing

                ' The same object comes back, now carrying any RowID that Insert generated, when
                ' Execute reports at least one row. Otherwise the result is Nothing, though a
                ' generated RowID stays on obj.
                If Insert(obj) > 0 Then
                    Return obj
                Else
                    Return Nothing
                End If
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetHashTable
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

                Dim rdr As clsDbReader
                Dim obj As clsGXCapitalAssetFairMarketValues
                Dim theTable As Hashtable

                theTable = New Hashtable
                rdr = GetDataReader(strWhere, strOrderBy)
                While rdr.Read()
                    obj = MapToObject(rdr)
                    ' Keys come from each object's GetListKey. Hashtable.Add throws
                    ' ArgumentException if two rows give the same key, which stops the load part
                    ' way.
                    theTable.Add(obj.GetListKey, obj)
                End While

                rdr.Close()
                Return theTable

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetArrayList
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

                Dim rdr As clsDbReader
                Dim obj As clsGXCapitalAssetFairMarketValues
                Dim theArrayList As ArrayList

                ' Returns the same rows as GetList, held in an untyped ArrayList, so callers must
                ' cast each item.
                theArrayList = New ArrayList
                rdr = GetDataReader(strWhere, strOrderBy)
                While rdr.Read()
                    obj = MapToObject(rdr)
                    theArrayList.Add(obj)
                End While

                rdr.Close()
                Return theArrayList

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetList
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXCapitalAssetFairMarketValues)

                Dim rdr As clsDbReader
                Dim theList As List(Of clsGXCapitalAssetFairMarketValues)

                ' Rows are mapped in reader order, and the reader is closed after the last one; no
                ' match yields an empty list.
                theList = New List(Of clsGXCapitalAssetFairMarketValues)
                rdr = GetDataReader(strWhere, strOrderBy)
                While rdr.Read()
                    theList.Add(MapToObject(rdr))
                End While

                rdr.Close()
                Return theList

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetTopList
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXCapitalAssetFairMarketValues)

                Dim rdr As clsDbReader
                Dim theList As List(Of clsGXCapitalAssetFairMarketValues)

                theList = New List(Of clsGXCapitalAssetFairMarketValues)
                ' Returns at most intRows rows, taken after strOrderBy ordering when one is given.
                rdr = GetDataReader(strWhere, strOrderBy, intRows)
                While rdr.Read()
                    theList.Add(MapToObject(rdr))
                End While

                rdr.Close()
                Return theList

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetListAll
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetListAll() As List(Of clsGXCapitalAssetFairMarketValues)

                ' Empty where and order strings return every row in database order.
                GetListAll = GetList("", "")
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetDictionary
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXCapitalAssetFairMarketValues)

                Dim rdr As clsDbReader
                Dim obj As clsGXCapitalAssetFairMarketValues
                Dim theDictionary As Dictionary(Of String, clsGXCapitalAssetFairMarketValues)

                theDictionary = New Dictionary(Of String, clsGXCapitalAssetFairMarketValues)
                rdr = GetDataReader(strWhere, strOrderBy)
                While rdr.Read()
                    obj = MapToObject(rdr)
                    ' Keyed by GetListKey as in GetHashTable; Dictionary.Add also throws
                    ' ArgumentException on a repeated key.
                    theDictionary.Add(obj.GetListKey, obj)
                End While

                rdr.Close()
                Return theDictionary

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetDictionaryAll
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXCapitalAssetFairMarketValues)

                ' Loads every row into the dictionary.
                GetDictionaryAll = GetDictionary("", "")
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' CountAll
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function CountAll() As Integer
                ' Empty where text means this class adds no condition.
                CountAll = Count("")
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetByKey
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetByKey(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strCapitalAssetID As String) As clsGXCapitalAssetFairMarketValues

                Dim rdr As clsDbReader
                Dim obj As clsGXCapitalAssetFairMarketValues = Nothing
                Dim strWhere As String = String.Empty

                ' An empty asset ID returns Nothing without querying the table.
                If strCapitalAssetID = String.Empty Then Return Nothing

                strWhere = "[Year] = " & DbString(intYear) & " AND "
                strWhere = strWhere & "[Month] = " & DbString(intMonth) & " AND "
                strWhere = strWhere & "[CapitalAssetID] = " & DbString(strCapitalAssetID)
                rdr = GetDataReader(strWhere, "")
                ' Each matching row overwrites obj, so with several matches the last one read is
                ' returned, and with none the result stays Nothing.
                While rdr.Read()
                    obj = MapToObject(rdr)
                End While

                rdr.Close()
                Return obj

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetByRowID
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXCapitalAssetFairMarketValues

                Dim rdr As clsDbReader
                Dim obj As clsGXCapitalAssetFairMarketValues = Nothing
                Dim strWhere As String = String.Empty

                ' Unlike GetByKey, there is no empty check here, so an empty RowID is still sent
                ' to the database as a condition.
                strWhere = "[RowID] = " & DbString(strRowID)
                rdr = GetDataReader(strWhere, "")
                ' The last matching row wins; no match leaves the result as Nothing.
                While rdr.Read()
                    obj = MapToObject(rdr)
                End While

                rdr.Close()
                Return obj

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' DeleteByKey
            ''''''''''''''''''''''''''''''''''''
            Private Shared Function DeleteByKey(ByVal intYear As Integer, ByVal intMonth As Integer, ByVal strCapitalAssetID As String) As Integer

                Dim intRowsAffected As Integer
                Dim strSQL As String

                ' Private: callers delete through Delete, DeleteWhere or DeleteByCapitalAssetID,
                ' which all end here with the three key values.
                strSQL = "DELETE FROM [CapitalAssetFairMarketValues] WHERE "
                strSQL = strSQL & "[Year] = " & DbString(intYear) & " AND "
                strSQL = strSQL & "[Month] = " & DbString(intMonth) & " AND "
                strSQL = strSQL & "[CapitalAssetID] = " & DbString(strCapitalAssetID)

                intRowsAffected = glbConnections.Connection.Execute(strSQL)

                Return intRowsAffected
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' Delete
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function Delete(ByRef obj As clsGXCapitalAssetFairMarketValues) As Integer
                ' Only the object's key fields are used, so TotalValue and RowID play no part in
                ' which row is removed.
                Return DeleteByKey(obj.Year, obj.Month, obj.CapitalAssetID)
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' DeleteWhere
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

                Dim intDeleted As Integer
                Dim obj As clsGXCapitalAssetFairMarketValues

                ' The full matching list is read, and its reader closed, before any DELETE runs;
                ' then each row is removed by its key with its own statement. For example, a
                ' condition matching 3 rows runs 3 DELETEs and returns 3 when each removes one
                ' row. With no match it returns 0.
                For Each obj In GetList(strWhere, "")
                    intDeleted += Delete(obj)
                Next

                Return intDeleted

            End Function

            ''''''''''''''''''''''''''''''''''''
            ' DeleteAll
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function DeleteAll() As Integer
                ' An empty condition loads every row, so this issues one DELETE per row rather
                ' than a single statement.
                DeleteAll = DeleteWhere("")
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' CountByCapitalAssetID
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function CountByCapitalAssetID(ByVal strCapitalAssetID As String) As Integer

                ' Counts by asset with DbStringFK formatting, matching how Insert writes the
                ' column.
                Return glbConnections.Connection.Count("[CapitalAssetFairMarketValues]", "[CapitalAssetID] = " & DbStringFK(strCapitalAssetID))
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetListByCapitalAssetID
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetListByCapitalAssetID(ByVal strCapitalAssetID As String) As List(Of clsGXCapitalAssetFairMarketValues)

                ' Returns rows for one asset across all years and months, with no ordering.
                Return GetList("[CapitalAssetID] = " & DbStringFK(strCapitalAssetID), "")
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetDictionaryByCapitalAssetID
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetDictionaryByCapitalAssetID(ByVal strCapitalAssetID As String) As Dictionary(Of String, clsGXCapitalAssetFairMarketValues)

                ' Same filter, returned keyed by GetListKey, so GetDictionary's duplicate-key rule
                ' applies.
                Return GetDictionary("[CapitalAssetID] = " & DbStringFK(strCapitalAssetID), "")
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' DeleteByCapitalAssetID
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function DeleteByCapitalAssetID(ByVal strCapitalAssetID As String) As Integer

                ' Deletes every fair market value row of one asset, one statement per row, through
                ' DeleteWhere.
                Return DeleteWhere("[CapitalAssetID] = " & DbStringFK(strCapitalAssetID))
            End Function

            ''''''''''''''''''''''''''''''''''''
            ' GetListByYear
            ''''''''''''''''''''''''''''''''''''
            Public Shared Function GetListByYear(ByVal intYear As Integer) As List(Of clsGXCapitalAssetFairMarketValues)

                ' Year is formatted with DbString and no order is given, so months and assets come
                ' back in database order.
                Return GetList("[Year] = " & DbString(intYear), String.Empty)
            End Function


    End Class

End Namespace
