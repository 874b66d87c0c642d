' Reads and writes rows of the AgriStabilityPEIResaleAccounts table, whose rows are identified by
' the pair AccountID and FiscalYearID. It builds SQL text and hands it to the shared Connection
' object. All queries come from the two-argument GetSelectString, and MapToObject reads its three
' columns by position; the loaders walk a reader, map each row and then close it. There is an
' insert and a delete but no update, so changing a row's key pair means deleting the row and
' inserting it again. Filtered deletes load the matching rows first, then issue one keyed DELETE
' per row.
Namespace AEDB
Friend Class prvGXAgriStabilityPEIResaleAccounts

''' <summary>
''' Assigns a RowID from Connection.GetGuid only when the object has none. Because obj is ByRef, the
''' caller's object keeps that RowID. Both key columns are formatted with DbStringFK here, while the
''' lookup methods format them with DbString.
''' </summary>
Public Shared Function Insert(ByRef obj As clsGXAgriStabilityPEIResaleAccounts) As Integer
                
        If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid()
        
        Dim strSql As String = "INSERT INTO [AgriStabilityPEIResaleAccounts] ("
        strSql += "[RowID],"
        strSql += "[AccountID],"
        strSql += "[FiscalYearID]) VALUES ("
        strSql += DbString(obj.RowID) & ","
        strSql += DbStringFK(obj.AccountID) & ","
        strSql += DbStringFK(obj.FiscalYearID) & ");"
                
        Insert = Connection.Execute(strSql)
           
    End Function

''' <summary>
''' Row-limited form of the query. Substring(7) strips the seven-character "SELECT " prefix from the
''' full statement so that "TOP(n) " can follow SELECT directly. For intRows = 5 the result reads
''' "SELECT TOP(" + DbString(5) + ") [RowID], [AccountID], ...".
''' </summary>
Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
    
        Dim strSql As String = GetSelectString(strWhere, strOrderBy)
        strSql = "SELECT TOP(" & DbString(intRows) & ") " & strSql.Substring(7)
        
        GetSelectString = strSql
        
    End Function

''' <summary>
''' Sets the column order RowID, AccountID, FiscalYearID that MapToObject relies on. An empty or
''' Nothing strWhere or strOrderBy is skipped because Len returns 0 for it; otherwise each is
''' inserted as raw SQL.
''' </summary>
Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
        
        Dim strSql As String = "SELECT "
        strSql += "[RowID], [AccountID], [FiscalYearID] "
        strSql += "FROM [AgriStabilityPEIResaleAccounts]"
        
        If Len(strWhere) > 0 Then
            strSql += " WHERE " & strWhere
        End If
            
        If Len(strOrderBy) > 0 Then
            strSql += " ORDER BY " & strOrderBy
        End If
        
        GetSelectString = strSql
        
    End Function

''' <summary>
''' Both parts of the key must match. Counting the rows avoids loading them.
''' </summary>
Public Shared Function Exists(strAccountID As String, strFiscalYearID As String) As Boolean
        
        
        Dim strWhere As String = String.Empty
         
        strWhere =  "[AccountID] = " & DbString(strAccountID) & " AND "
        strWhere +=  "[FiscalYearID] = " & DbString(strFiscalYearID)

        Exists = Count(strWhere) > 0
    
    End Function

''' <summary>
''' strWhere goes through unchanged as raw SQL; CountAll passes an empty string to count the whole
''' table.
''' </summary>
Public Shared Function Count(strWhere As String) As Integer
        
        Count = Connection.Count("[AgriStabilityPEIResaleAccounts]", strWhere)
        
    End Function

Private Shared Function GetPkWhereClause(ByRef obj As clsGXAgriStabilityPEIResaleAccounts) As String
    
        Dim strWhere As String = " WHERE "
        strWhere +=  "[AccountID] = " & DbString(obj.AccountID) & " AND "
        strWhere +=  "[FiscalYearID] = " & DbString(obj.FiscalYearID)
        GetPkWhereClause = strWhere
    
    End Function

''' <summary>
''' Returns an open reader that the caller must read and then Close; every loader below does so
''' after its loop.
''' </summary>
Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
        
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    
    End Function

Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
        
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    
    End Function

Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
        
        GetDataSet = Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    
    End Function

''' <summary>
''' Indexes 0, 1 and 2 must follow the select list order in GetSelectString. The reader is not
''' advanced here.
''' </summary>
Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgriStabilityPEIResaleAccounts
        
        MapToObject = New clsGXAgriStabilityPEIResaleAccounts
        With MapToObject
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.AccountID, 1)
            rdr.MapValue(.FiscalYearID, 2)
        End With
    
    End Function

''' <summary>
''' Returns Nothing without touching the database when validation fails. It also returns Nothing
''' when Execute reports no affected row. Otherwise it returns the same object with its RowID set.
''' </summary>
Public Shared Function QuickInsert(ByRef obj As clsGXAgriStabilityPEIResaleAccounts) As clsGXAgriStabilityPEIResaleAccounts
        
        If Not obj.IsValidForInsertUpdateGen() Then
            QuickInsert = Nothing
            Exit Function
        End If
            
        If Insert(obj) > 0 Then
            QuickInsert = obj
        Else
            QuickInsert = Nothing
        End If
    
    End Function

''' <summary>
''' Hashtable.Add throws if two rows give the same GetListKey value, so that key must be unique
''' across the selected rows.
''' </summary>
Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
        
        Dim hash As New Hashtable
        Dim obj As clsGXAgriStabilityPEIResaleAccounts
        
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        
        Do While rdr.Read()
            obj = MapToObject(rdr)
            hash.Add(obj.GetListKey(), obj)
        Loop
        rdr.Close()
        GetHashTable = hash
        
    End Function

Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
        
        GetArrayList = New ArrayList
        Dim obj As clsGXAgriStabilityPEIResaleAccounts
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        
        Do While rdr.Read()
            obj = MapToObject(rdr)
            GetArrayList.Add(obj)
        Loop
        rdr.Close()
        
    End Function

Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXAgriStabilityPEIResaleAccounts)
            
        GetList = New List(Of clsGXAgriStabilityPEIResaleAccounts)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        
        Do While rdr.Read()
            GetList.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        
    End Function

''' <summary>
''' TOP limits how many rows come back. Passing strOrderBy makes the choice of rows predictable.
''' </summary>
Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXAgriStabilityPEIResaleAccounts) 
            
        GetTopList = New List(Of clsGXAgriStabilityPEIResaleAccounts)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        
        Do While rdr.Read()
            GetTopList.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        
    End Function

Public Shared Function GetListAll() As List(Of clsGXAgriStabilityPEIResaleAccounts)
            
        GetListAll = GetList("", "")
        
    End Function

''' <summary>
''' Dictionary.Add throws ArgumentException on a duplicate GetListKey value, as GetHashTable does.
''' </summary>
Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary (Of String, clsGXAgriStabilityPEIResaleAccounts)
            
        GetDictionary = New Dictionary (Of String, clsGXAgriStabilityPEIResaleAccounts)
        Dim obj As clsGXAgriStabilityPEIResaleAccounts
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        
        Do While rdr.Read()
            obj = MapToObject(rdr)
            GetDictionary.Add(obj.GetListKey(), obj)
        Loop
        rdr.Close()
        
    End Function

Public Shared Function GetDictionaryAll() As Dictionary (Of String, clsGXAgriStabilityPEIResaleAccounts)
            
        GetDictionaryAll = GetDictionary("", "")
    
    End Function

Public Shared Function CountAll() As Integer
        CountAll = Count("")
    End Function

''' <summary>
''' If either key part is empty, the method returns Nothing before any query; GetByKey(id, "") is
''' one example. With both parts present, the loop keeps the last row read, or Nothing when no row
''' matches.
''' </summary>
Public Shared Function GetByKey(strAccountID As String, strFiscalYearID As String) As clsGXAgriStabilityPEIResaleAccounts      
    
       
        GetByKey = Nothing
        
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
         
        If strAccountID = String.Empty Then
            Exit Function	
        End If
		
        If strFiscalYearID = String.Empty Then
            Exit Function	
        End If
		
        strWhere = "[AccountID] = " & DbString(strAccountID) & " AND "
        strWhere +=  "[FiscalYearID] = " & DbString(strFiscalYearID)

        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read()
            GetByKey = MapToObject(rdr)
        Loop
        rdr.Close()    
    End Function

''' <summary>
''' There is no empty-string check here. The query runs for any value, and the last matching row
''' read is returned.
''' </summary>
Public Shared Function GetByRowID(strRowID As String) As clsGXAgriStabilityPEIResaleAccounts

        GetByRowID = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        
        strWhere = "[RowID] = " & DbString(strRowID)
        
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read()
        	GetByRowID = MapToObject(rdr)
        Loop
        rdr.Close()
    
    End Function

''' <summary>
''' Deletes by the full key pair, so only a row matching both values is removed.
''' </summary>
Private Shared Function DeleteByKey(strAccountID As String, strFiscalYearID As String) As Integer

        Dim strSql As String = "DELETE FROM [AgriStabilityPEIResaleAccounts] WHERE "
        strSql += "[AccountID] = " & DbString(strAccountID) & " AND "
        strSql += "[FiscalYearID] = " & DbString(strFiscalYearID)
    
        DeleteByKey = Connection.Execute(strSql)
        
    End Function

Public Shared Function Delete(ByRef obj As clsGXAgriStabilityPEIResaleAccounts) As Integer
        Delete = DeleteByKey(obj.AccountID, obj.FiscalYearID)
    End Function
        
''' <summary>
''' GetList finishes and closes its reader before the first DELETE runs. Each row is then deleted by
''' its AccountID and FiscalYearID pair, and the affected counts are added up; zero matches return
''' 0.
''' </summary>
Public Shared Function DeleteWhere(strWhere As String) As Integer
        
        For Each obj As clsGXAgriStabilityPEIResaleAccounts In GetList(strWhere, "")
            DeleteWhere += Delete(obj)
        Next
        
    End Function

''' <summary>
''' An empty filter loads every row and deletes them one at a time.
''' </summary>
Public Shared Function DeleteAll() As Integer
        DeleteAll = DeleteWhere("")
    End Function
    
''' <summary>
''' The ByAccountID helpers filter on one half of the key, so they can match many rows across fiscal
''' years. DbStringFK formats the value.
''' </summary>
Public Shared Function CountByAccountID (strAccountID As String) As Integer
        
        Dim strWhere As String = String.Empty
         
        strWhere =  "[AccountID] = " & DbStringFK(strAccountID)

        CountByAccountID = Connection.Count("[AgriStabilityPEIResaleAccounts]", strWhere)
     
    End Function

Public Shared Function GetListByAccountID (strAccountID As String) As List(Of clsGXAgriStabilityPEIResaleAccounts) 
            
        GetListByAccountID = GetList("[AccountID] = " & DbStringFK(strAccountID), "")
        
    End Function

Public Shared Function GetDictionaryByAccountID (strAccountID As String) As Dictionary (Of String, clsGXAgriStabilityPEIResaleAccounts)       
        
        GetDictionaryByAccountID = GetDictionary("[AccountID] = " & DbStringFK(strAccountID), "")
    
    End Function

''' <summary>
''' Only builds the filter text; DeleteWhere performs the per-row deletes.
''' </summary>
Public Shared Function DeleteByAccountID (strAccountID As String) As Integer

        Dim strSql As String = "[AccountID] = " & DbStringFK(strAccountID)
        DeleteByAccountID = DeleteWhere(strSql)
    
    End Function

''' <summary>
''' FiscalYearID counterparts of the AccountID helpers. They match every account for the given year.
''' </summary>
Public Shared Function CountByFiscalYearID (strFiscalYearID As String) As Integer
        
        Dim strWhere As String = String.Empty
         
        strWhere =  "[FiscalYearID] = " & DbStringFK(strFiscalYearID)

        CountByFiscalYearID = Connection.Count("[AgriStabilityPEIResaleAccounts]", strWhere)
     
    End Function

Public Shared Function GetListByFiscalYearID (strFiscalYearID As String) As List(Of clsGXAgriStabilityPEIResaleAccounts) 
            
        GetListByFiscalYearID = GetList("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")
        
    End Function

Public Shared Function GetDictionaryByFiscalYearID (strFiscalYearID As String) As Dictionary (Of String, clsGXAgriStabilityPEIResaleAccounts)       
        
        GetDictionaryByFiscalYearID = GetDictionary("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")
    
    End Function

Public Shared Function DeleteByFiscalYearID (strFiscalYearID As String) As Integer

        Dim strSql As String = "[FiscalYearID] = " & DbStringFK(strFiscalYearID)
        DeleteByFiscalYearID = DeleteWhere(strSql)
    
    End Function


End Class
End Namespace
