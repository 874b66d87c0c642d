' Reads and writes rows of the T2042Codes table by building SQL text, and keeps a built-in list of
' codes that can be copied into that table on demand. Insert, Update and Delete each run their
' statement through glbConnections.Connection and then log the row's RowID with
' mgrGXSynchronizationLog. The private GetSelectString overloads produce the one column list that
' every reader-based query uses, and MapToObject relies on that column order. The list loaded by
' LoadStaticList is built lazily on first use and shared by every caller, and
' GetIDFromStaticByCodeAndInsert links the two sources by inserting a built-in code the first time
' it is looked up.
Imports System.Linq
Imports System.Collections.Generic
Imports System.Collections
Imports MELRAREN.utlCmn

''' <summary>
''' Every member is Shared, so the only state is the cached built-in list, and callers use the class
''' without creating an instance.
''' </summary>
Friend Class prvGXT2042Codes
    ''' <summary>
    ''' Stays Nothing until GetStaticList or GetStaticListByAccountType first calls LoadStaticList;
    ''' after that the same list instance is returned for the rest of the process.
    ''' </summary>
    Private Shared mlstStaticList As List(Of clsGXT2042Codes)

    ''' <summary>
    ''' Fills in missing identifiers, writes all five columns and returns whatever
    ''' Connection.Execute returns, which GetIDFromStaticByCodeAndInsert treats as failure when it
    ''' is 0. Because obj is a reference type, the generated GUIDs stay on the caller's object after
    ''' the call.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXT2042Codes) As Integer
        ' RowID and T2042CodeID each get their own GUID, so a new row ends up with two different
        ' identifiers unless the caller set them.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If
        If obj.T2042CodeID = String.Empty Then
            obj.T2042CodeID = glbConnections.Connection.GetGuid
        End If

        Dim strSQL As String
        strSQL = "INSERT INTO [T2042Codes] ("
        strSQL &= "[RowID],"
        strSQL &= "[T2042CodeID],"
        strSQL &= "[Code],"
        strSQL &= "[Description],"
        strSQL &= "[AccountType]) VALUES ("
        strSQL &= utlData.DbString(obj.RowID) & ","
        strSQL &= utlData.DbString(obj.T2042CodeID) & ","
        strSQL &= utlData.DbString(obj.Code) & ","
        strSQL &= utlData.DbString(obj.Description) & ","
        strSQL &= utlData.DbString(obj.AccountType) & ");"
        ' Insert is assigned the result before logging, so the caller still receives the Execute
        ' result even though logging runs afterwards.
        Insert = glbConnections.Connection.Execute(strSQL)

        ' The log entry is written whatever Execute returned, including 0.
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.T2042Codes, obj.RowID)
    End Function

    ''' <summary>
    ''' Only Code, Description and AccountType are changed; the row is located by T2042CodeID, while
    ''' the log entry uses RowID.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXT2042Codes) As Integer
        Dim strSQL As String
        strSQL = "UPDATE [T2042Codes] SET "
        strSQL &= "[Code] = " & utlData.DbString(obj.Code) & ","
        strSQL &= "[Description] = " & utlData.DbString(obj.Description) & ","
        strSQL &= "[AccountType] = " & utlData.DbString(obj.AccountType)
        ' GetPkWhereClause starts with a space and the keyword WHERE, which is why no separator
        ' follows the AccountType value.
        strSQL &= GetPkWhereClause(obj)
        Update = glbConnections.Connection.Execute(strSQL)

        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.T2042Codes, obj.RowID)
    End Function

    ''' <summary>
    ''' Builds the normal query and then replaces its leading "SELECT " (seven characters, which
    ''' Substring(7) skips) with "SELECT TOP(" plus the row count and ") ". The column list, WHERE
    ''' and ORDER BY therefore stay identical to the unlimited version.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As String
        GetSelectString = GetSelectString(strWhere, strOrderBy)
        GetSelectString = "SELECT TOP(" & utlData.DbString(intRows) & ") " & GetSelectString.Substring(7)
    End Function

    ''' <summary>
    ''' The column order here must match the indexes 0 to 4 used by MapToObject. An empty or Nothing
    ''' strWhere or strOrderBy has Len 0, so that clause is left out entirely.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String
        strSQL = "SELECT "
        strSQL &= "[RowID], [T2042CodeID], [Code], [Description], [AccountType] "
        strSQL &= "FROM [T2042Codes]"

        If Len(strWhere) > 0 Then strSQL = strSQL & " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL = strSQL & " ORDER BY " & strOrderBy
        GetSelectString = strSQL
    End Function

    ''' <summary>
    ''' Counts rows matching the given T2042CodeID and returns True for one or more matches.
    ''' </summary>
    Public Shared Function Exists(ByVal strT2042CodeID As String) As Boolean
        Dim strSQL As String = String.Empty

        strSQL = "[T2042CodeID] = " & utlData.DbString(strT2042CodeID)
        Exists = Count(strSQL) > 0

    End Function

    ''' <summary>
    ''' Unlike Exists, this and ExistsByRowID need exactly one matching row, so they return False
    ''' both when none exist and when duplicates exist.
    ''' </summary>
    Public Shared Function ExistsByCode(ByVal intCode As Integer) As Boolean
        Return glbConnections.Connection.Count("[T2042Codes]", "[Code] = " & utlData.DbStringFK(intCode)) = 1
    End Function

    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        Return glbConnections.Connection.Count("[T2042Codes]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    ''' <summary>
    ''' strWhere is passed through unchanged as a raw SQL condition; CountAll passes an empty
    ''' string.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Count = glbConnections.Connection.Count("[T2042Codes]", strWhere)
    End Function

    ''' <summary>
    ''' Update uses this to target rows by T2042CodeID, the same key used by GetByKey and
    ''' DeleteByKey.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXT2042Codes) As String
        GetPkWhereClause = " WHERE " & "[T2042CodeID] = " & utlData.DbString(obj.T2042CodeID)
    End Function

    ''' <summary>
    ''' The returned reader is open; every caller in this class reads it to the end and then calls
    ''' Close.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Same as the two-argument overload, but the query is limited to intRows rows through the TOP
    ''' form of GetSelectString.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As clsDbReader
        GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    ''' <summary>
    ''' Uses the same SELECT text as the readers but returns the whole result as a DataSet instead
    ''' of mapped objects.
    ''' </summary>
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        GetDataSet = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Copies the five columns by position into a new clsGXT2042Codes, in the order set by
    ''' GetSelectString.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXT2042Codes
        Dim obj As New clsGXT2042Codes
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.T2042CodeID, 1)
            rdr.MapValue(.Code, 2)
            rdr.MapValue(.Description, 3)
            rdr.MapValue(.AccountType, 4)

        End With
        MapToObject = obj
    End Function

    ''' <summary>
    ''' Keys each row by obj.GetListKey. Hashtable.Add throws if two rows produce the same key.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim objTable As New Hashtable
        Dim obj As clsGXT2042Codes
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            obj = MapToObject(rdr)
            objTable.Add(obj.GetListKey, obj)
        End While
        ' The reader is closed only after the loop ends normally; an exception inside the loop
        ' skips this Close.
        rdr.Close()

        GetHashTable = objTable
    End Function

    ''' <summary>
    ''' Same loop as GetList, but it returns an untyped ArrayList.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim arlList As New ArrayList
        Dim obj As clsGXT2042Codes
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            obj = MapToObject(rdr)
            arlList.Add(obj)
        End While
        rdr.Close()

        GetArrayList = arlList
    End Function

    ''' <summary>
    ''' Returns an empty list rather than Nothing when no rows match.
    ''' </summary>
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXT2042Codes)
        Dim lst As New List(Of clsGXT2042Codes)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy)

        While rdr.Read
            lst.Add(MapToObject(rdr))
        End While
        rdr.Close()

        GetList = lst
    End Function

    ''' <summary>
    ''' Like GetList, but passes intRows so the query is built with TOP; strOrderBy decides which
    ''' rows are kept.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, intRows As Integer) As List(Of clsGXT2042Codes)
        Dim lst As New List(Of clsGXT2042Codes)
        Dim rdr As clsDbReader

        rdr = GetDataReader(strWhere, strOrderBy, intRows)

        While rdr.Read
            lst.Add(MapToObject(rdr))
        End While
        rdr.Close()

        GetTopList = lst
    End Function

    ''' <summary>
    ''' An empty filter selects every row, and the result is sorted by Code.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXT2042Codes)
        GetListAll = GetList("", "[Code]")
    End Function

    ''' <summary>
    ''' Dictionary.Add throws an ArgumentException if two rows share the same GetListKey value, so
    ''' the query must not return duplicate keys.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXT2042Codes)
        Dim dict As New Dictionary(Of String, clsGXT2042Codes)()
        Dim rdr As clsDbReader
        Dim obj As clsGXT2042Codes

        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read()
            obj = MapToObject(rdr)
            dict.Add(obj.GetListKey(), obj)
        End While
        rdr.Close()

        GetDictionary = dict
    End Function

    ''' <summary>
    ''' Same rows and order as GetListAll, but returned as a dictionary keyed by GetListKey.
    ''' </summary>
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXT2042Codes)
        Return GetDictionary("", "[Code]")
    End Function

    Public Shared Function CountAll() As Integer
        CountAll = Count("")
    End Function

    ''' <summary>
    ''' Returns Nothing straight away for an empty ID, without querying. Otherwise obj keeps the
    ''' last row read, so it stays Nothing when no row matches and holds the final row if several
    ''' match.
    ''' </summary>
    Public Shared Function GetByKey(strT2042CodeID As String) As clsGXT2042Codes
        GetByKey = Nothing
        Dim strSQL As String = String.Empty
        Dim rdr As clsDbReader
        Dim obj As clsGXT2042Codes

        If strT2042CodeID = String.Empty Then Exit Function

        rdr = GetDataReader("[T2042CodeID] = " & utlData.DbString(strT2042CodeID), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        GetByKey = obj
    End Function

    ''' <summary>
    ''' There is no empty-value guard here, so a code of 0 is still queried. Like GetByKey, it
    ''' returns Nothing when no row matches and the last row when several do.
    ''' </summary>
    Public Shared Function GetByCode(intCode As Integer) As clsGXT2042Codes
        GetByCode = Nothing
        Dim strSQL As String = String.Empty
        Dim rdr As clsDbReader
        Dim obj As clsGXT2042Codes

        rdr = GetDataReader("[Code] = " & utlData.DbString(intCode), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        GetByCode = obj
    End Function

    ''' <summary>
    ''' Looks a row up by RowID, which is the identifier written to the synchronization log, rather
    ''' than by T2042CodeID.
    ''' </summary>
    Public Shared Function GetByRowID(strRowID As String) As clsGXT2042Codes
        GetByRowID = Nothing
        Dim strSQL As String = String.Empty
        Dim rdr As clsDbReader
        Dim obj As clsGXT2042Codes

        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        GetByRowID = obj
    End Function

    ''' <summary>
    ''' Private and not logged; Delete wraps it so that every public delete path writes a
    ''' synchronization entry.
    ''' </summary>
    Private Shared Function DeleteByKey(strT2042CodeID As String) As Integer
        Dim strSQL As String
        strSQL = "DELETE FROM [T2042Codes] WHERE "
        strSQL &= "[T2042CodeID] = " & utlData.DbString(strT2042CodeID)

        DeleteByKey = glbConnections.Connection.Execute(strSQL)
    End Function

    ''' <summary>
    ''' The row is removed by T2042CodeID, while the log records obj.RowID, so both fields must be
    ''' set on obj.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXT2042Codes) As Integer
        Delete = DeleteByKey(obj.T2042CodeID)
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.T2042Codes, obj.RowID)
    End Function

    ''' <summary>
    ''' Loads the matching rows first and then deletes them one by one, so each deletion gets its
    ''' own log entry; the return value is the sum of each Delete result.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim lst As List(Of clsGXT2042Codes)
        lst = GetList(strWhere, "")
        For Each obj As clsGXT2042Codes In lst
            DeleteWhere += Delete(obj)
        Next
    End Function

    ''' <summary>
    ''' DeleteWhere with an empty filter reads every row, so each deleted row is logged
    ''' individually.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer
        DeleteAll = DeleteWhere("")
    End Function

    ''' <summary>
    ''' Filters by an exact AccountType value and sorts by Code; an empty string matches only rows
    ''' whose AccountType is empty.
    ''' </summary>
    Public Shared Function GetListByAccountType(ByVal strAccountType As String) As List(Of clsGXT2042Codes)
        Return GetList("[AccountType] = " & utlData.DbString(strAccountType), "[Code]")
    End Function

    ''' <summary>
    ''' Returns the database ID if a row with this code already exists. Otherwise it inserts the
    ''' matching built-in entry and returns its new T2042CodeID. Callers can tell the outcomes
    ''' apart: String.Empty means a code of 0 or a code with no built-in entry, and Nothing means
    ''' the entry failed IsValidForInsert or the insert returned 0.
    ''' </summary>
    Public Shared Function GetIDFromStaticByCodeAndInsert(intCode As Integer) As String
        ' For an Integer, comparing with Nothing is the same as comparing with 0, so a code of 0
        ' returns String.Empty without any query.
        If intCode = Nothing Then Return String.Empty

        Dim objCode As clsGXT2042Codes = prvGXT2042Codes.GetByCode(intCode)

        If objCode IsNot Nothing Then
            Return objCode.T2042CodeID
        End If

        ' objCode is reused as the loop variable, so the earlier Nothing result from GetByCode is
        ' overwritten on each pass.
        For Each objCode In prvGXT2042Codes.GetStaticList
            If objCode.Code = intCode Then
                If Not objCode.IsValidForInsert Then
                    Return Nothing
                Else
                    ' The object passed to Insert is the shared entry from the cached built-in
                    ' list. Any GUIDs that Insert assigns therefore stay on that cached object for
                    ' later callers.
                    If prvGXT2042Codes.Insert(objCode) = 0 Then
                        Return Nothing
                    Else
                        Return objCode.T2042CodeID
                    End If
                End If
            End If
        Next

        ' Reached only when no built-in entry has the requested code, for example 9999.
        Return String.Empty
    End Function

    ''' <summary>
    ''' List.Find returns Nothing when no built-in entry has the code; the database is not
    ''' consulted.
    ''' </summary>
    Public Shared Function GetBuiltInByCode(ByVal intCode As Integer) As clsGXT2042Codes
        Return GetStaticList.Find(Function(x As clsGXT2042Codes) x.Code = intCode)
    End Function

    ''' <summary>
    ''' Returns the cached list itself, not a copy, so adding, removing or editing its entries
    ''' affects every later caller.
    ''' </summary>
    Public Shared Function GetStaticList() As List(Of clsGXT2042Codes)
        If mlstStaticList Is Nothing Then
            LoadStaticList()
        End If

        GetStaticList = mlstStaticList
    End Function

    ''' <summary>
    ''' Builds a new list on each call, but the objects in it are the shared cached entries. Entries
    ''' whose AccountType is an empty string are returned only when an empty string is requested.
    ''' </summary>
    Public Shared Function GetStaticListByAccountType(ByVal strAccountType As String) As List(Of clsGXT2042Codes)
        If mlstStaticList Is Nothing Then
            LoadStaticList()
        End If

        GetStaticListByAccountType = New List(Of clsGXT2042Codes)
        For Each obj As clsGXT2042Codes In mlstStaticList
            If obj.AccountType = strAccountType Then
                GetStaticListByAccountType.Add(obj)
            End If
        Next
    End Function

    ''' <summary>
    ''' Rebuilds the cache from scratch. Each description is produced by Translate once, at load
    ''' time, and the result is kept in the cached objects for later calls.
    ''' </summary>
    Private Shared Sub LoadStaticList()
        mlstStaticList = New List(Of clsGXT2042Codes)
        mlstStaticList.Add(New clsGXT2042Codes(9370, Translate("Other grains and oilseeds", "Autres des céréales et oléagineux"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9371, Translate("Wheat", "Blé"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9372, Translate("Oats", "Avoine"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9373, Translate("Barley", "Orge"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9374, Translate("Mixed Grains", "Céréales mélangées"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9375, Translate("Corn", "Mais"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9376, Translate("Canola", "Canola"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9377, Translate("Flaxseed", "Graines de lin"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9378, Translate("Soybeans", "Soja"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9420, Translate("Other crops", "Autres récoltes"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9421, Translate("Fruit", "Fruits"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9422, Translate("Potatoes", "Pommes de terre"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9423, Translate("Vegetables (excluding potatoes)", "Légumes (autres que les pommes de terre)"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9424, Translate("Tobacco", "Tabac"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9425, Translate("Greenhouse and nursery products", "Produits de serre et de pépinière"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9426, Translate("Forage crops", "Récoltes de fourrage ou semences"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9470, Translate("Livestock sold - other animal specialties", "Vente de bétail - Autres spécialités"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9471, Translate("Livestock sold - cattle", "Vente de bétail - Bovins"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9472, Translate("Livestock sold - swine", "Vente de bétail - Porcs"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9473, Translate("Livestock sold - poultry", "Vente de bétail - Volaille"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9474, Translate("Livestock sold - sheep and lambs", "Vente de bétail - Moutons et agreaux"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9476, Translate("Milk and cream (excluding dairy subsidies)", "Lait ou crème (sauf les subventions pour produits laitiers)"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9477, Translate("Eggs", "Oeufs"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9520, Translate("Other commodities", "Autres produits"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9540, Translate("Program payments - other payments", "Paiements provenant de programmes - Autres versements"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9541, Translate("Program payments - dairy subsidies", "Paiements provenant de programmes - Subventions pour produits laitiers"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9542, Translate("Program payments - crop insurance", "Paiements provenant de programmes - Assurance-récolte"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9570, Translate("Rebates", "Dégrèvements"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9600, Translate("Other income", "Autres revenus"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9601, Translate("Custom or contract work and machine rentals", "Travail à façon et à contrat et louage de machinerie"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9604, Translate("Insurance proceeds", "Produits d'assurance"), "I"))
        mlstStaticList.Add(New clsGXT2042Codes(9605, Translate("Patronage dividends", "Ristournes"), "I"))
        ' Some entries, such as this one and several near the end of the list, have an empty
        ' AccountType, so filtering by "I" or "E" leaves them out.
        mlstStaticList.Add(New clsGXT2042Codes(9659, Translate("Gross income", "Revenu brut"), ""))
        mlstStaticList.Add(New clsGXT2042Codes(9661, Translate("Containers, twine and bailing wire", "Contenants et ficelles"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9662, Translate("Fertilizers and lime", "Engrais et chaux"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9663, Translate("Pesticides (herbicides, insecticides, fungicides)", "Pesticides (herbicides, insecticides, fongicides)"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9664, Translate("Seeds and plants", "Semences et plantes"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9711, Translate("Feed supplements, straw and bedding", "Fourrage, suppléments, paille et litière"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9712, Translate("Livestock purchased", "Achat de bétail"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9713, Translate("Veterinary fees, medicine and breeding fees", "Honoraires de vétérinaire, médicaments et droits de monte"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9760, Translate("Machinery expenses - repairs, licenses and insurance", "Dépenses de machinerie - Réparations, permis et assurances"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9764, Translate("Machinery expenses - gasoline, diesel fuel and oil", "Dépenses de machinerie - essence, carburan diesel et huile"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9790, Translate("Total other expenses", "Total des autres dépenses"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9795, Translate("Building and fence repairs", "Réparations de bâtiments ou de clôtures"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9796, Translate("Clearing, levelling and draining land", "Défrichage, nivellement ou drainage de terrains"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9797, Translate("Crop insurance, GRIP and stabilization premiums", "Primes d'assurance-récolte"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9798, Translate("Custom or contract work and machinery rental", "Travail à façon et à contrat et louage de machinerie"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9799, Translate("Electricity", "Électricité"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9802, Translate("Heating fuel", "Chauffage"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9803, Translate("Insurance program overpayment recapture", "Remboursement de paiements en trop provenant d'un programme d'assurance"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9804, Translate("Other insurance", "Autres assurances"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9805, Translate("Interest", "Intérêts"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9808, Translate("Office expenses", "Frais de bureau"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9809, Translate("Legal and accounting fees", "Frais comptables et juridiques"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9810, Translate("Property taxes", "Impôts fonciers"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9811, Translate("Rent (land, buildings, pasture)", "Loyers (terrains, bâtiments et pâturages)"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9814, Translate("Salaries, wages and benefits (including employer's contributions)", "Salaires, traitements et avantages (y compris les cotisations de l'employeur)"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9819, Translate("Motor vehicle expenses (not including CCA)", "Dépenses relatives aux véhicules à moteur (sans la DPA)"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9820, Translate("Small tools", "Petit outillage"), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9898, Translate("Total farm expenses", "Total des dépenses agricoles"), ""))
        mlstStaticList.Add(New clsGXT2042Codes(9899, Translate("Net income (loss) before adjustments", "Revenu net (perte nette) avant rajustements"), ""))
        mlstStaticList.Add(New clsGXT2042Codes(9935, Translate("Allowance on eligible capital property", "Déduction annuelle pour les immobilisations admissibles"), ""))
        ' This entry uses AccountType "E", unlike the entries around it, so it is returned with
        ' the "E" group in GetStaticListByAccountType.
        mlstStaticList.Add(New clsGXT2042Codes(9936, Translate("Capital cost allowance", "Déduction pour amortissement "), "E"))
        mlstStaticList.Add(New clsGXT2042Codes(9937, Translate("Mandatory inventory adjustment included in previous year", "Rajustement obligatoire de l'inventaire inclus dans l'année auparavant"), ""))
        mlstStaticList.Add(New clsGXT2042Codes(9938, Translate("Optional inventory adjustment included in previous year", "Rajustement facultatif de l'inventaire inclus dans l'année auparavant"), ""))
        mlstStaticList.Add(New clsGXT2042Codes(9941, Translate("Optional inventory adjustments include in current year", "Rajustement facultatif de l'inventaire inclus dans l'année fiscale "), ""))
        mlstStaticList.Add(New clsGXT2042Codes(9942, Translate("Mandatory inventory adjustments included in current year", "Rajustement obligatoire de l'inventaire inclus dans l'année fiscale"), ""))
        mlstStaticList.Add(New clsGXT2042Codes(9946, Translate("Your net income (loss)", "Votre revenu net (perte nette)"), ""))
    End Sub

End Class
