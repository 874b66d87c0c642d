' Reads account, account-list and account-map rows from six tables through the shared
' mobjImportDatahelper and turns each row into a matching iclsAccountListItems,
' iclsAccountListItemsEfficiency, iclsAccountMap, iclsAccountMapCategories, iclsAccountMapData or
' iclsAccounts object. Each nested class follows one pattern: GetSelectString builds a SELECT with
' a fixed column list and an optional WHERE and ORDER BY, GetDataReader runs it, and MapToObject
' copies the columns by position into a new object. GetByKey, GetHashTable and GetArrayList sit on
' top of that chain and close the reader before they return normally. Because every read is by
' column position, the column list in each SELECT, the ordinals in MapToObject and the ordinals
' used to build hashtable keys must be kept in the same order.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports Microsoft.VisualBasic
Imports System.Text
Namespace AEDB
Partial Public Class AEImport

    ''' <summary>
    ''' Row reader for Account_List_Items, whose key is the ListId and AcctNo pair.
    ''' </summary>
    Private Class iprvAccountListItems


        ''' <summary>
        ''' Returns Nothing when no row matches. The SELECT * is read by position in MapToObject, so
        ''' the table's own column order must begin with ListId and then AcctNo.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iListId As Integer, ByVal iAcctNo As Integer) As iclsAccountListItems
            Dim cmd As New StringBuilder(500)
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim obj As iclsAccountListItems

            obj = Nothing

            cmd.Append("SELECT * FROM Account_List_Items")
            cmd.Append(" WHERE ")
            ' The integers are formatted with glbCulture.AppNeutral so the SQL text does not
            ' depend on the user's regional settings.
            cmd.Append("ListId = " & iListId.ToString(glbCulture.AppNeutral) & " AND ")
            cmd.Append("AcctNo = " & iAcctNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(cmd.ToString)

            ' Only the first row is read. If the key pair is not unique, any further rows are
            ' ignored.
            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj
        End Function

        ''' <summary>
        ''' Empty WHERE and ORDER BY strings make GetSelectString leave out both clauses, so every
        ''' row in the table is loaded.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys take the form "ListId,AcctNo", for example "7,4010" for ListId 7 and AcctNo 4010.
        ''' Hashtable.Add throws ArgumentException when a key repeats, so a result set with
        ''' duplicate pairs stops the load partway through.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New Hashtable
            Dim obj As iclsAccountListItems

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                ' The key is read straight from ordinals 0 and 1 of the reader rather than from
                ' the mapped object, which is why the SELECT must list ListId first and AcctNo
                ' second.
                coll.Add(rdr.GetInt32(0).ToString & "," & rdr.GetInt32(1).ToString, obj)
            End While

            rdr.Close()

            Return coll
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        ''' <summary>
        ''' Keeps the rows in the order the reader returns them, so sOrderBy decides the list order.
        ''' With no ORDER BY, the order is whatever the database returns.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New ArrayList
            Dim obj As iclsAccountListItems

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(obj)
            End While

            rdr.Close()

            Return coll
        End Function

        ''' <summary>
        ''' A NULL column is skipped, so the matching property keeps the value it had when
        ''' iclsAccountListItems was constructed.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As System.Data.OleDb.OleDbDataReader) As iclsAccountListItems
            Dim obj As New iclsAccountListItems

            With obj
                If Not rdr.IsDBNull(0) Then .ListId = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then .AcctNo = rdr.GetInt32(1)
            End With

            Return obj
        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As System.Data.OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' sWhere and sOrderBy are pasted into the SQL as given. Len of Nothing is 0, so Nothing
        ''' behaves like an empty string. For example, ("ListId = 3", "AcctNo") gives "SELECT
        ''' ListId, AcctNo FROM Account_List_Items WHERE ListId = 3 ORDER BY AcctNo".
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")
            sSQL.Append("ListId, AcctNo ")
            sSQL.Append("FROM Account_List_Items")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString
        End Function

    End Class

    ''' <summary>
    ''' Row reader for Account_List_Items_Efficiency, keyed by CategoryId, ListId and AcctNo, with a
    ''' few category-level queries added on top of the standard set.
    ''' </summary>
    Private Class iprvAccountListItemsEfficiency


        ''' <summary>
        ''' Returns Nothing when no row matches. MapToObject reads the SELECT * result by position,
        ''' so the table's columns must run CategoryId, ListId, AcctNo.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iCategoryId As Integer, ByVal iListId As Integer, ByVal iAcctNo As Integer) As iclsAccountListItemsEfficiency
            Dim cmd As New StringBuilder(500)
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim obj As iclsAccountListItemsEfficiency

            obj = Nothing

            cmd.Append("SELECT * FROM Account_List_Items_Efficiency")
            cmd.Append(" WHERE ")
            cmd.Append("CategoryId = " & iCategoryId.ToString(glbCulture.AppNeutral) & " AND ")
            cmd.Append("ListId = " & iListId.ToString(glbCulture.AppNeutral) & " AND ")
            cmd.Append("AcctNo = " & iAcctNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(cmd.ToString)

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys take the form "CategoryId,ListId,AcctNo", for example "2,7,4010". A repeated triple
        ''' makes Hashtable.Add throw.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New Hashtable
            Dim obj As iclsAccountListItemsEfficiency

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(rdr.GetInt32(0).ToString & "," & rdr.GetInt32(1).ToString & "," & rdr.GetInt32(2).ToString, obj)
            End While

            rdr.Close()

            Return coll
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New ArrayList
            Dim obj As iclsAccountListItemsEfficiency

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(obj)
            End While

            rdr.Close()

            Return coll
        End Function

        ''' <summary>
        ''' The ordinals 0 to 2 line up with the column list in GetSelectString. A NULL column
        ''' leaves its property at the constructor's value.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As System.Data.OleDb.OleDbDataReader) As iclsAccountListItemsEfficiency
            Dim obj As New iclsAccountListItemsEfficiency

            With obj
                If Not rdr.IsDBNull(0) Then .CategoryId = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then .ListId = rdr.GetInt32(1)
                If Not rdr.IsDBNull(2) Then .AcctNo = rdr.GetInt32(2)
            End With

            Return obj
        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As System.Data.OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")
            sSQL.Append("CategoryId, ListId, AcctNo ")
            sSQL.Append("FROM Account_List_Items_Efficiency")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString
        End Function

        ' Get the account lists (ID, AcctNo) for a particular category.
        Public Shared Function GetAcctNoHashTableByCategoryId(ByVal intCategoryId As Integer) As Dictionary(Of Integer, String)
            ' The category number is joined into the WHERE text as an integer. Sorting by AcctNo
            ' means the dictionary is filled in account-number order.
            Dim sWhere As String = "CategoryId = " & intCategoryId
            Dim sOrderBy As String = "AcctNo"
            Dim csmRdr As System.Data.OleDb.OleDbDataReader = GetDataReader(sWhere, sOrderBy)
            Dim dctList As New Dictionary(Of Integer, String)
            Dim objList As iclsAccountListItemsEfficiency

            While csmRdr.Read
                objList = MapToObject(csmRdr)
                ' An account number can appear in several lists within one category, and only the
                ' first row read for it is kept. ORDER BY AcctNo alone does not fix which ListId
                ' that row carries. For example, rows (5,12,4000) and (5,13,4000) give one entry,
                ' 4000 mapped to either "5,12" or "5,13".
                If Not dctList.ContainsKey(objList.AcctNo) Then
                    ' The value string is "CategoryId,ListId", read from ordinals 0 and 1, while
                    ' the dictionary key is the AcctNo taken from the mapped object.
                    dctList.Add(objList.AcctNo, csmRdr.GetInt32(0).ToString & "," & csmRdr.GetInt32(1).ToString)
                End If
            End While

            csmRdr.Close()
            Return dctList
        End Function

        ''' <summary>
        ''' Finds the CategoryId with the most rows by grouping on CategoryId and sorting by count
        ''' in descending order. TOP 1 keeps only the largest group. When counts tie, the query does
        ''' not decide which category comes first.
        ''' </summary>
        Public Shared Function GetTopCategoryID() As Integer
            Dim cmd As New StringBuilder(500)
            Dim rdr As System.Data.OleDb.OleDbDataReader
            ' Starts at 0, so 0 is returned when the table is empty and no row is read.
            Dim CategoryId As Integer = 0

            cmd.Append("SELECT TOP 1 ")
            cmd.Append("Account_List_Items_Efficiency.CategoryId, Count(*) ")
            cmd.Append("FROM Account_List_Items_Efficiency ")
            cmd.Append("GROUP BY Account_List_Items_Efficiency.CategoryId ")
            cmd.Append("ORDER BY Count(*) DESC")


            rdr = mobjImportDatahelper.GetDataReader(cmd.ToString)

            If rdr.Read Then
                ' Only column 0, the CategoryId, is taken. The count in column 1 is used only for
                ' sorting.
                mobjImportDatahelper.MapValue(rdr, CategoryId, 0)
            End If

            rdr.Close()

            Return CategoryId
        End Function

    End Class

    ''' <summary>
    ''' Row reader for Account_Map, keyed by MapId alone. Each row holds a map type string and a
    ''' description.
    ''' </summary>
    Private Class iprvAccountMap

        ''' <summary>
        ''' Returns Nothing when no map has this MapId. The SELECT * columns are read by position as
        ''' MapId, MapType, Description.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iMapId As Integer) As iclsAccountMap
            Dim cmd As New StringBuilder(500)
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim obj As iclsAccountMap

            obj = Nothing

            cmd.Append("SELECT * FROM Account_Map")
            cmd.Append(" WHERE ")
            cmd.Append("MapId = " & iMapId.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(cmd.ToString)

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys are the MapId as text, for example "3". A repeated MapId makes Hashtable.Add throw.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New Hashtable
            Dim obj As iclsAccountMap

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(rdr.GetInt32(0).ToString, obj)
            End While

            rdr.Close()

            Return coll
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New ArrayList
            Dim obj As iclsAccountMap

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(obj)
            End While

            rdr.Close()

            Return coll
        End Function

        ''' <summary>
        ''' MapType and Description are read as strings, so those columns must hold text. A NULL
        ''' column leaves the property unset.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As System.Data.OleDb.OleDbDataReader) As iclsAccountMap
            Dim obj As New iclsAccountMap

            With obj
                If Not rdr.IsDBNull(0) Then .MapId = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then .MapType = rdr.GetString(1)
                If Not rdr.IsDBNull(2) Then .Description = rdr.GetString(2)
            End With

            Return obj
        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As System.Data.OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")
            sSQL.Append("MapId, MapType, Description ")
            sSQL.Append("FROM Account_Map")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString
        End Function

    End Class

    ''' <summary>
    ''' Row reader for Account_Map_Categories, keyed by MapId and CategoryId. Each row also carries
    ''' a sort order, a colour value and a description.
    ''' </summary>
    Private Class iprvAccountMapCategories


        ''' <summary>
        ''' Returns Nothing when the pair is not found. The SELECT * result is read by position, so
        ''' the table's first five columns must match MapToObject's ordinals.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iMapId As Integer, ByVal iCategoryId As Integer) As iclsAccountMapCategories
            Dim cmd As New StringBuilder(500)
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim obj As iclsAccountMapCategories

            obj = Nothing

            cmd.Append("SELECT * FROM Account_Map_Categories")
            cmd.Append(" WHERE ")
            cmd.Append("MapId = " & iMapId.ToString(glbCulture.AppNeutral) & " AND ")
            cmd.Append("CategoryId = " & iCategoryId.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(cmd.ToString)

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys take the form "MapId,CategoryId", for example "3,12". They are built from ordinals
        ''' 0 and 1 of the reader.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New Hashtable
            Dim obj As iclsAccountMapCategories

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(rdr.GetInt32(0).ToString & "," & rdr.GetInt32(1).ToString, obj)
            End While

            rdr.Close()

            Return coll
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New ArrayList
            Dim obj As iclsAccountMapCategories

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(obj)
            End While

            rdr.Close()

            Return coll
        End Function

        ''' <summary>
        ''' SortOrder and Colour are read with GetInt32, so both columns must be 32-bit integers.
        ''' Description at ordinal 4 is read as a string.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As System.Data.OleDb.OleDbDataReader) As iclsAccountMapCategories
            Dim obj As New iclsAccountMapCategories

            With obj
                If Not rdr.IsDBNull(0) Then .MapId = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then .CategoryId = rdr.GetInt32(1)
                If Not rdr.IsDBNull(2) Then .SortOrder = rdr.GetInt32(2)
                If Not rdr.IsDBNull(3) Then .Colour = rdr.GetInt32(3)
                If Not rdr.IsDBNull(4) Then .Description = rdr.GetString(4)
            End With

            Return obj
        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As System.Data.OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")
            sSQL.Append("MapId, CategoryId, SortOrder, Colour, Description ")
            sSQL.Append("FROM Account_Map_Categories")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString
        End Function

    End Class

    ''' <summary>
    ''' Row reader for Account_Map_Data, linking each map and category to account numbers through
    ''' the MapId, CategoryId and AcctNo triple.
    ''' </summary>
    Private Class iprvAccountMapData


        ''' <summary>
        ''' Returns Nothing when no row has all three values. Only the first matching row is mapped.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iMapId As Integer, ByVal iCategoryId As Integer, ByVal iAcctNo As Integer) As iclsAccountMapData
            Dim cmd As New StringBuilder(500)
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim obj As iclsAccountMapData

            obj = Nothing

            cmd.Append("SELECT * FROM Account_Map_Data")
            cmd.Append(" WHERE ")
            cmd.Append("MapId = " & iMapId.ToString(glbCulture.AppNeutral) & " AND ")
            cmd.Append("CategoryId = " & iCategoryId.ToString(glbCulture.AppNeutral) & " AND ")
            cmd.Append("AcctNo = " & iAcctNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(cmd.ToString)

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys take the form "MapId,CategoryId,AcctNo", for example "3,12,4010". A repeated triple
        ''' makes Hashtable.Add throw.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New Hashtable
            Dim obj As iclsAccountMapData

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(rdr.GetInt32(0).ToString & "," & rdr.GetInt32(1).ToString & "," & rdr.GetInt32(2).ToString, obj)
            End While

            rdr.Close()

            Return coll
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New ArrayList
            Dim obj As iclsAccountMapData

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(obj)
            End While

            rdr.Close()

            Return coll
        End Function

        ''' <summary>
        ''' All three columns are integer key parts read by position. A NULL column leaves its
        ''' property at the constructor's value.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As System.Data.OleDb.OleDbDataReader) As iclsAccountMapData
            Dim obj As New iclsAccountMapData

            With obj
                If Not rdr.IsDBNull(0) Then .MapId = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then .CategoryId = rdr.GetInt32(1)
                If Not rdr.IsDBNull(2) Then .AcctNo = rdr.GetInt32(2)
            End With

            Return obj
        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As System.Data.OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")
            sSQL.Append("MapId, CategoryId, AcctNo ")
            sSQL.Append("FROM Account_Map_Data")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString
        End Function

    End Class

    Partial Private Class iprvAccounts


        ''' <summary>
        ''' True only for class codes "D" and "S". In Visual Basic, a Nothing string compares equal
        ''' to "", so Nothing returns False rather than throwing.
        ''' </summary>
        Public Shared Function IsPostable(ByVal strClass As String) As Boolean
            Return strClass = "D" OrElse strClass = "S"
        End Function
#Region "Standard Functions"

        ''' <summary>
        ''' Returns Nothing when AcctNo is not found. MapToObject reads 24 columns by position from
        ''' SELECT *, so the Accounts table's column order must match the list in GetSelectString.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iAcctNo As Integer) As iclsAccounts
            Dim cmd As New StringBuilder(500)
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim obj As iclsAccounts

            obj = Nothing

            cmd.Append("SELECT * FROM Accounts")
            cmd.Append(" WHERE ")
            cmd.Append("AcctNo = " & iAcctNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(cmd.ToString)

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' Keys are the AcctNo as text, for example "4010".
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New Hashtable
            Dim obj As iclsAccounts

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(rdr.GetInt32(0).ToString, obj)
            End While

            rdr.Close()

            Return coll
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim coll As New ArrayList
            Dim obj As iclsAccounts

            rdr = GetDataReader(sWhere, sOrderBy)

            While rdr.Read
                obj = MapToObject(rdr)
                coll.Add(obj)
            End While

            rdr.Close()

            Return coll
        End Function

        ''' <summary>
        ''' Each getter must match its column's stored type. T2042Ref, NISARef, T1163Ref and
        ''' CommodityId use GetInt16, AvgUnitValue, FairMarketValue and PrincipleDueThisYear use
        ''' GetDecimal, and PercentBusiness and FairMarketQty use GetDouble. Any other type makes
        ''' the reader throw. A NULL column is skipped and leaves the property at the value
        ''' iclsAccounts was constructed with.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As System.Data.OleDb.OleDbDataReader) As iclsAccounts
            Dim obj As New iclsAccounts

            With obj
                If Not rdr.IsDBNull(0) Then .AcctNo = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then .Description = rdr.GetString(1)
                If Not rdr.IsDBNull(2) Then .ClassCode = rdr.GetString(2)
                If Not rdr.IsDBNull(3) Then .TypeCode = rdr.GetString(3)
                If Not rdr.IsDBNull(4) Then .QuantityLabel = rdr.GetString(4)
                If Not rdr.IsDBNull(5) Then .AvgUnitValue = rdr.GetDecimal(5)
                If Not rdr.IsDBNull(6) Then .InventoryAcct = rdr.GetInt32(6)
                If Not rdr.IsDBNull(7) Then .GSTUsed = rdr.GetString(7)
                If Not rdr.IsDBNull(8) Then .PercentBusiness = rdr.GetDouble(8)
                If Not rdr.IsDBNull(9) Then .PersonalPortionAcct = rdr.GetInt32(9)
                If Not rdr.IsDBNull(10) Then .CapitalAssetClassNo = rdr.GetString(10)
                If Not rdr.IsDBNull(11) Then .FairMarketValue = rdr.GetDecimal(11)
                If Not rdr.IsDBNull(12) Then .FairMarketQty = rdr.GetDouble(12)
                If Not rdr.IsDBNull(13) Then .T2042Ref = rdr.GetInt16(13)
                If Not rdr.IsDBNull(14) Then .NISARef = rdr.GetInt16(14)
                If Not rdr.IsDBNull(15) Then .NextChequeNumber = rdr.GetInt32(15)
                If Not rdr.IsDBNull(16) Then .PrincipleDueThisYear = rdr.GetDecimal(16)
                If Not rdr.IsDBNull(17) Then .InvAdjAcct = rdr.GetInt32(17)
                If Not rdr.IsDBNull(18) Then .T1163Ref = rdr.GetInt16(18)
                If Not rdr.IsDBNull(19) Then .FMMRef = rdr.GetInt32(19)
                If Not rdr.IsDBNull(20) Then .CashFlow = rdr.GetString(20)
                If Not rdr.IsDBNull(21) Then .CommodityId = rdr.GetInt16(21)
                If Not rdr.IsDBNull(22) Then .PSTUsed = rdr.GetString(22)
                If Not rdr.IsDBNull(23) Then .RowID = rdr.GetString(23)
            End With

            Return obj
        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As System.Data.OleDb.OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As New StringBuilder(500)

            sSQL.Append("SELECT ")
            ' This 24-column list sets the ordinals that MapToObject reads from, and
            ' GetFirstAccount repeats it. Adding, removing or reordering a column means changing
            ' all three places together.
            sSQL.Append("AcctNo, Description, ClassCode, TypeCode, QuantityLabel, AvgUnitValue, InventoryAcct, GSTUsed, PercentBusiness, PersonalPortionAcct, CapitalAssetClassNo, FairMarketValue, FairMarketQty, T2042Ref, NISARef, NextChequeNumber, PrincipleDueThisYear, InvAdjAcct, T1163Ref, FMMRef, CashFlow, CommodityId, PSTUsed, RowID ")
            sSQL.Append("FROM Accounts")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString
        End Function

        ''' <summary>
        ''' Builds the same SELECT as GetSelectString but with TOP 1, so sOrderBy decides which
        ''' account comes back first. Returns Nothing when no account matches sWhere. For example,
        ''' ("ClassCode = 'D'", "AcctNo") returns the lowest-numbered D account.
        ''' </summary>
        Public Shared Function GetFirstAccount(ByVal sWhere As String, ByVal sOrderBy As String) As iclsAccounts
            Dim sSQL As New StringBuilder(500)
            Dim rdr As System.Data.OleDb.OleDbDataReader
            Dim obj As iclsAccounts

            obj = Nothing

            sSQL.Append("SELECT TOP 1 ")
            sSQL.Append("AcctNo, Description, ClassCode, TypeCode, QuantityLabel, AvgUnitValue, InventoryAcct, GSTUsed, PercentBusiness, PersonalPortionAcct, CapitalAssetClassNo, FairMarketValue, FairMarketQty, T2042Ref, NISARef, NextChequeNumber, PrincipleDueThisYear, InvAdjAcct, T1163Ref, FMMRef, CashFlow, CommodityId, PSTUsed, RowID ")
            sSQL.Append("FROM Accounts")

            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If

            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)

            If rdr.Read Then
                obj = MapToObject(rdr)
            End If

            rdr.Close()

            Return obj
        End Function



        ''' <summary>
        ''' Clears the detail fields of every account with ClassCode 'P' in a single UPDATE, setting
        ''' text flags to 'N', numbers and account links to 0, and the label to empty. Returns True
        ''' even when no rows match.
        ''' </summary>
        Public Shared Function SetPrimary() As Boolean

            Try
                Dim cmd As New StringBuilder(300)

                cmd.Append("UPDATE Accounts")
                cmd.Append(" SET QuantityLabel = '',")
                cmd.Append(" InventoryAcct = 0,")
                cmd.Append(" GSTUsed = 'N',")
                cmd.Append(" PSTUsed = 'N',")
                cmd.Append(" PercentBusiness = 0,")
                cmd.Append(" PersonalPortionAcct = 0,")
                ' CapitalAssetClassNo is set to a single space, unlike QuantityLabel, which is set
                ' to an empty string.
                cmd.Append(" CapitalAssetClassNo = ' ',")
                cmd.Append(" FairMarketValue = 0,")
                cmd.Append(" FairMarketQty = 0,")
                cmd.Append(" T2042Ref = 0,")
                cmd.Append(" NISARef = 0,")
                cmd.Append(" NextChequeNumber = 0,")
                cmd.Append(" PrincipleDueThisYear = 0,")
                cmd.Append(" InvAdjAcct = 0")
                cmd.Append(" WHERE (ClassCode = 'P')")

                mobjImportDatahelper.Execute(cmd.ToString)

            Catch objExcept As Exception
                ' Any failure from building or running the UPDATE is shown to the user in a
                ' message box and reported as False, and the exception is not passed on to the
                ' caller.
                MsgBox(objExcept.Message)
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Takes the same decision as the string overload but reads ClassCode from the object. Or
        ''' evaluates both comparisons, and a Nothing obj throws NullReferenceException.
        ''' </summary>
        Public Shared Function IsPostable(ByVal obj As iclsAccounts) As Boolean
            Return obj.ClassCode = "D" Or obj.ClassCode = "S"
        End Function

        ' This function returns any accounts that are not postable. Headings, Totals and Prompts are not normally included on reports.
        Public Shared Function GetNonPostableAccounts() As ArrayList
            ' The three ClassCode tests are joined with OR into a WHERE clause for GetArrayList.
            ' No ORDER BY is passed, so the list comes back in whatever order the database
            ' returns.
            Dim sSQL As New StringBuilder
            sSQL.Append("ClassCode = 'H' ")
            sSQL.Append(" OR ClassCode = 'T' ")
            sSQL.Append(" OR ClassCode = 'P' ")
            Return GetArrayList(sSQL.ToString, String.Empty)
        End Function

        ' cross references occur when an account is used in personal portion, inventoryacct, invoadjacct
        Public Shared Function IsCrossReferenced(ByVal iAcctNo As Integer) As Boolean
            Dim sSQL As New StringBuilder

            ' Only postable accounts (D or S) are counted as referrers. The parentheses keep the
            ' three reference tests together under the AND.
            sSQL.Append("(ClassCode = 'D' OR ClassCode = 'S') AND ")
            sSQL.Append("(InventoryAcct = " & iAcctNo.ToString & " OR ")
            sSQL.Append("InvAdjAcct = " & iAcctNo.ToString & " OR ")
            sSQL.Append("PersonalPortionAcct = " & iAcctNo.ToString & ")")

            ' For iAcctNo 1200, the WHERE text becomes "(ClassCode = 'D' OR ClassCode = 'S') AND
            ' (InventoryAcct = 1200 OR InvAdjAcct = 1200 OR PersonalPortionAcct = 1200)". Any
            ' count above zero means true, including an account that refers to itself.
            Return Count(sSQL.ToString) > 0

        End Function

        ''' <summary>
        ''' Passes the table name "Accounts" and the caller's WHERE text to the helper's Count, so
        ''' sWhere takes the same form as in GetArrayList.
        ''' </summary>
        Public Shared Function Count(ByVal sWhere As String) As Integer
            Return mobjImportDatahelper.Count("Accounts", sWhere)
        End Function


#End Region

    End Class

End Class

End Namespace
