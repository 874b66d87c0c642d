' Reads and writes rows of the AgriStabilityPEIPerishableSales table by building SQL text and
' sending it to the shared Connection object. Every read goes through the two-argument
' GetSelectString, and MapToObject depends on that method's fixed column list by position. The
' reader-based loaders build one object per row and close the reader before returning. Writes
' identify a row by TransactionDetailID alone: Update and DeleteByKey both filter on that column,
' and RowID is only a generated identifier filled in on insert. Bulk deletes first load the
' matching rows with GetList, then issue one DELETE per row.
Namespace AEDB
Friend Class prvGXAgriStabilityPEIPerishableSales

''' <summary>
''' Fills RowID from Connection.GetGuid when the object has none. Because obj is ByRef and the
''' property is set on it, the caller's object keeps the new RowID. QuickInsert compares the count
''' returned by Connection.Execute with zero to decide whether the insert succeeded.
''' </summary>
Public Shared Function Insert(ByRef obj As clsGXAgriStabilityPEIPerishableSales) As Integer
                
        If obj.RowID = String.Empty Then obj.RowID = Connection.GetGuid()
        
        Dim strSql As String = "INSERT INTO [AgriStabilityPEIPerishableSales] ("
        strSql += "[RowID],"
        strSql += "[TransactionDetailID],"
        strSql += "[FiscalYearID],"
        strSql += "[PaymentDate]) VALUES ("
        strSql += DbString(obj.RowID) & ","
        strSql += DbStringFK(obj.TransactionDetailID) & ","
        strSql += DbStringFK(obj.FiscalYearID) & ","
        strSql += DbString(obj.PaymentDate) & ");"
                
        Insert = Connection.Execute(strSql)
           
    End Function

''' <summary>
''' Rewrites only FiscalYearID and PaymentDate on the row whose TransactionDetailID matches the
''' object. RowID and TransactionDetailID are never changed here, so moving a row to a different
''' TransactionDetailID takes a Delete followed by an Insert. No validity check runs before the
''' statement is sent.
''' </summary>
Public Shared Function Update(ByRef obj As clsGXAgriStabilityPEIPerishableSales) As Integer
        
        Dim strSql As String = "UPDATE [AgriStabilityPEIPerishableSales] SET "
        strSql += "[FiscalYearID] = " & DbStringFK(obj.FiscalYearID) & ","
        strSql += "[PaymentDate] = " & DbString(obj.PaymentDate)
        ' GetPkWhereClause supplies its own leading " WHERE ", so no space is needed after the
        ' PaymentDate value.
        strSql += GetPkWhereClause(obj)

        Update = Connection.Execute(strSql)
        
    End Function

''' <summary>
''' Produces a row-limited query by building the full statement and replacing its opening keyword.
''' For intRows = 10, "SELECT [RowID], ..." becomes "SELECT TOP(" followed by the DbString form of
''' 10, then ") [RowID], ...".
''' </summary>
Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
    
        Dim strSql As String = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops exactly the seven characters "SELECT " that the two-argument overload
        ' writes first. Changing that prefix would corrupt this statement.
        strSql = "SELECT TOP(" & DbString(intRows) & ") " & strSql.Substring(7)
        
        GetSelectString = strSql
        
    End Function

''' <summary>
''' This is the only place the column list and its order are defined, and MapToObject reads columns
''' by that order. strWhere and strOrderBy are raw SQL fragments inserted as given. An empty string
''' or Nothing has Len 0, so that clause is left out and the query covers the whole table in no set
''' order.
''' </summary>
Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
        
        Dim strSql As String = "SELECT "
        strSql += "[RowID], [TransactionDetailID], [FiscalYearID], [PaymentDate] "
        strSql += "FROM [AgriStabilityPEIPerishableSales]"
        
        If Len(strWhere) > 0 Then
            strSql += " WHERE " & strWhere
        End If
            
        If Len(strOrderBy) > 0 Then
            strSql += " ORDER BY " & strOrderBy
        End If
        
        GetSelectString = strSql
        
    End Function

''' <summary>
''' Returns True when at least one row has this TransactionDetailID. It counts the rows instead of
''' loading them.
''' </summary>
Public Shared Function Exists(strTransactionDetailID As String) As Boolean
        
        
        Dim strWhere As String = String.Empty
         
        strWhere =  "[TransactionDetailID] = " & DbString(strTransactionDetailID)

        Exists = Count(strWhere) > 0
    
    End Function

''' <summary>
''' strWhere is passed straight through as raw SQL. CountAll passes an empty string here to get the
''' total table count.
''' </summary>
Public Shared Function Count(strWhere As String) As Integer
        
        Count = Connection.Count("[AgriStabilityPEIPerishableSales]", strWhere)
        
    End Function

''' <summary>
''' Update uses TransactionDetailID alone as the key, not RowID. The returned text starts with "
''' WHERE " so it can be appended directly after the SET list.
''' </summary>
Private Shared Function GetPkWhereClause(ByRef obj As clsGXAgriStabilityPEIPerishableSales) As String
    
        Dim strWhere As String = " WHERE "
        strWhere +=  "[TransactionDetailID] = " & DbString(obj.TransactionDetailID)
        GetPkWhereClause = strWhere
    
    End Function

''' <summary>
''' Returns an open reader. Each caller in this class reads it to the end and then calls Close, and
''' any new caller must do the same.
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
''' Ordinals 0 to 3 follow the column order written in GetSelectString. Adding, removing or
''' reordering columns there means updating these indexes too. Only the current row is read; the
''' caller advances the reader.
''' </summary>
Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgriStabilityPEIPerishableSales
        
        MapToObject = New clsGXAgriStabilityPEIPerishableSales
        With MapToObject
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.TransactionDetailID, 1)
            rdr.MapValue(.FiscalYearID, 2)
            rdr.MapValue(.PaymentDate, 3)
        End With
    
    End Function

''' <summary>
''' Returns Nothing in two cases: the object fails IsValidForInsertUpdateGen, so no SQL runs, or
''' Connection.Execute reports zero affected rows. Otherwise it returns the same object, which now
''' carries a RowID.
''' </summary>
Public Shared Function QuickInsert(ByRef obj As clsGXAgriStabilityPEIPerishableSales) As clsGXAgriStabilityPEIPerishableSales
        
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
''' Keys each object by GetListKey. Hashtable.Add throws on a repeated key, so two rows that share a
''' key end the method with an exception.
''' </summary>
Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
        
        Dim hash As New Hashtable
        Dim obj As clsGXAgriStabilityPEIPerishableSales
        
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        
        Do While rdr.Read()
            obj = MapToObject(rdr)
            hash.Add(obj.GetListKey(), obj)
        Loop
        rdr.Close()
        GetHashTable = hash
        
    End Function

''' <summary>
''' Returns the same rows in the same order as GetList, held in an untyped ArrayList.
''' </summary>
Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
        
        GetArrayList = New ArrayList
        Dim obj As clsGXAgriStabilityPEIPerishableSales
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        
        Do While rdr.Read()
            obj = MapToObject(rdr)
            GetArrayList.Add(obj)
        Loop
        rdr.Close()
        
    End Function

Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXAgriStabilityPEIPerishableSales)
            
        GetList = New List(Of clsGXAgriStabilityPEIPerishableSales)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        
        Do While rdr.Read()
            GetList.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        
    End Function

''' <summary>
''' Works like GetList but returns at most intRows rows, using the TOP variant of the select.
''' Without strOrderBy, the rows chosen are whichever the database returns first.
''' </summary>
Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXAgriStabilityPEIPerishableSales) 
            
        GetTopList = New List(Of clsGXAgriStabilityPEIPerishableSales)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        
        Do While rdr.Read()
            GetTopList.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        
    End Function

Public Shared Function GetListAll() As List(Of clsGXAgriStabilityPEIPerishableSales)
            
        GetListAll = GetList("", "")
        
    End Function

''' <summary>
''' Typed counterpart of GetHashTable. Dictionary.Add likewise throws ArgumentException when two
''' rows give the same GetListKey value.
''' </summary>
Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary (Of String, clsGXAgriStabilityPEIPerishableSales)
            
        GetDictionary = New Dictionary (Of String, clsGXAgriStabilityPEIPerishableSales)
        Dim obj As clsGXAgriStabilityPEIPerishableSales
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        
        Do While rdr.Read()
            obj = MapToObject(rdr)
            GetDictionary.Add(obj.GetListKey(), obj)
        Loop
        rdr.Close()
        
    End Function

Public Shared Function GetDictionaryAll() As Dictionary (Of String, clsGXAgriStabilityPEIPerishableSales)
            
        GetDictionaryAll = GetDictionary("", "")
    
    End Function

Public Shared Function CountAll() As Integer
        CountAll = Count("")
    End Function

''' <summary>
''' An empty key returns Nothing without running a query. Otherwise the loop overwrites the result
''' on each row, so if several rows match, the object mapped from the last row read is returned. No
''' match leaves Nothing.
''' </summary>
Public Shared Function GetByKey(strTransactionDetailID As String) As clsGXAgriStabilityPEIPerishableSales      
    
       
        GetByKey = Nothing
        
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
         
        If strTransactionDetailID = String.Empty Then
            Exit Function	
        End If
		
		
        strWhere = "[TransactionDetailID] = " & DbString(strTransactionDetailID)

        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read()
            GetByKey = MapToObject(rdr)
        Loop
        rdr.Close()    
    End Function

''' <summary>
''' Unlike GetByKey, an empty RowID is not caught early and still runs a query. As in GetByKey, the
''' last matching row read is the one returned.
''' </summary>
Public Shared Function GetByRowID(strRowID As String) As clsGXAgriStabilityPEIPerishableSales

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
''' This method is private; outside code deletes through Delete, which passes the object's
''' TransactionDetailID.
''' </summary>
Private Shared Function DeleteByKey(strTransactionDetailID As String) As Integer

        Dim strSql As String = "DELETE FROM [AgriStabilityPEIPerishableSales] WHERE "
        strSql += "[TransactionDetailID] = " & DbString(strTransactionDetailID)
    
        DeleteByKey = Connection.Execute(strSql)
        
    End Function

Public Shared Function Delete(ByRef obj As clsGXAgriStabilityPEIPerishableSales) As Integer
        Delete = DeleteByKey(obj.TransactionDetailID)
    End Function
        
''' <summary>
''' Loads the matching rows first, so the reader is closed before any DELETE runs. It then deletes
''' each row by its TransactionDetailID and adds up the affected counts; three matches each deleted
''' return 3, and no matches leave the Integer default 0. Each delete goes by key, so a row outside
''' the filter that shares a TransactionDetailID with a match is removed as well.
''' </summary>
Public Shared Function DeleteWhere(strWhere As String) As Integer
        
        For Each obj As clsGXAgriStabilityPEIPerishableSales In GetList(strWhere, "")
            DeleteWhere += Delete(obj)
        Next
        
    End Function

''' <summary>
''' An empty filter makes DeleteWhere load the whole table and delete it one row at a time.
''' </summary>
Public Shared Function DeleteAll() As Integer
        DeleteAll = DeleteWhere("")
    End Function
    
''' <summary>
''' The ByTransactionDetailID helpers format the value with DbStringFK, whereas Exists, GetByKey and
''' the key clause use DbString.
''' </summary>
Public Shared Function CountByTransactionDetailID (strTransactionDetailID As String) As Integer
        
        Dim strWhere As String = String.Empty
         
        strWhere =  "[TransactionDetailID] = " & DbStringFK(strTransactionDetailID)

        CountByTransactionDetailID = Connection.Count("[AgriStabilityPEIPerishableSales]", strWhere)
     
    End Function

Public Shared Function GetListByTransactionDetailID (strTransactionDetailID As String) As List(Of clsGXAgriStabilityPEIPerishableSales) 
            
        GetListByTransactionDetailID = GetList("[TransactionDetailID] = " & DbStringFK(strTransactionDetailID), "")
        
    End Function

Public Shared Function GetDictionaryByTransactionDetailID (strTransactionDetailID As String) As Dictionary (Of String, clsGXAgriStabilityPEIPerishableSales)       
        
        GetDictionaryByTransactionDetailID = GetDictionary("[TransactionDetailID] = " & DbStringFK(strTransactionDetailID), "")
    
    End Function

''' <summary>
''' Builds only the filter text, not a DELETE statement. DeleteWhere does the loading and the
''' per-row deletes.
''' </summary>
Public Shared Function DeleteByTransactionDetailID (strTransactionDetailID As String) As Integer

        Dim strSql As String = "[TransactionDetailID] = " & DbStringFK(strTransactionDetailID)
        DeleteByTransactionDetailID = DeleteWhere(strSql)
    
    End Function

''' <summary>
''' The FiscalYearID helpers mirror the TransactionDetailID ones: count, list, dictionary and
''' delete, each by a single foreign-key value.
''' </summary>
Public Shared Function CountByFiscalYearID (strFiscalYearID As String) As Integer
        
        Dim strWhere As String = String.Empty
         
        strWhere =  "[FiscalYearID] = " & DbStringFK(strFiscalYearID)

        CountByFiscalYearID = Connection.Count("[AgriStabilityPEIPerishableSales]", strWhere)
     
    End Function

Public Shared Function GetListByFiscalYearID (strFiscalYearID As String) As List(Of clsGXAgriStabilityPEIPerishableSales) 
            
        GetListByFiscalYearID = GetList("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")
        
    End Function

Public Shared Function GetDictionaryByFiscalYearID (strFiscalYearID As String) As Dictionary (Of String, clsGXAgriStabilityPEIPerishableSales)       
        
        GetDictionaryByFiscalYearID = GetDictionary("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")
    
    End Function

Public Shared Function DeleteByFiscalYearID (strFiscalYearID As String) As Integer

        Dim strSql As String = "[FiscalYearID] = " & DbStringFK(strFiscalYearID)
        DeleteByFiscalYearID = DeleteWhere(strSql)
    
    End Function


End Class
End Namespace
