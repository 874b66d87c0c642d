' Reads and writes rows of the PayCheques table by building SQL text from clsGXPayCheques property
' values and running it through the shared glbConnections.Connection, the only state these Shared
' members share. Every read path goes through GetSelectString, then GetDataReader, then
' MapToObject, and the collection builders wrap that chain in a read-and-close loop. Writes go
' through Insert, Update or DeleteByKey, each returning the affected-row count from Execute. The
' column list in GetSelectString and the ordinals in MapToObject must stay in the same order. The
' filtered helpers and the year-to-date sums are all built on that same pattern.
Option Strict On
Option Explicit On

Imports System.Collections.Generic

Namespace AEDB
   ''' <summary>
   ''' All members are Shared, so the class is used without instances and all database access goes
   ''' through glbConnections.Connection.
   ''' </summary>
   Friend Class prvGXPayCheques

      ''' <summary>
      ''' Insert a record in the PayCheques table
      ''' </summary>
      ''' <param name="obj">clsGXPayCheques to be Inserted in the database</param>
      ''' <returns>integer</returns>
      Public Shared Function Insert(ByRef obj As clsGXPayCheques) As Integer

         ' Returns whatever row count Execute reports, so a caller can treat 0 as a failed insert,
         ' as QuickInsert does.
         Dim intRows As Integer
         Dim strSQL As String

         ' Empty keys are filled with new GUIDs from the connection before the SQL is built, so
         ' the caller's object carries the generated PayChequeID afterwards and can be passed
         ' straight to Update or Delete.
         If (obj.RowID = String.Empty) Then obj.RowID = glbConnections.Connection.GetGuid()
         If (obj.PayChequeID = String.Empty) Then obj.PayChequeID = glbConnections.Connection.GetGuid()
         ' DateCreated is stamped from the server clock only when it still equals
         ' glbConstants.cndtEmptyDate, so an explicitly set creation date is kept.
         If (obj.DateCreated = glbConstants.cndtEmptyDate) Then obj.DateCreated = glbConnections.Connection.GetServerDateTime()

         ' The column list below and the VALUES list that follows are matched by position, so
         ' adding a column means adding it at the same place in both lists.
         strSQL = "INSERT INTO [PayCheques] ("
         strSQL += "[RowID],"
         strSQL += "[PayChequeID],"
         strSQL += "[DateCreated],"
         strSQL += "[PayPeriodEndDate],"
         strSQL += "[ChequeDate],"
         strSQL += "[ChequeType],"
         strSQL += "[EmployeeID],"
         strSQL += "[ChequeNumber],"
         strSQL += "[NetAmount],"
         strSQL += "[GrossAmount],"
         strSQL += "[Posted],"
         strSQL += "[TransactionID],"
         strSQL += "[PayChequeIDBeingReversed],"
         strSQL += "[WCBPayrollRemittanceID],"
         strSQL += "[WCBTaxTable],"
         strSQL += "[WCBEligibleWages],"
         strSQL += "[WCBRate],"
         strSQL += "[WCBAmount],"
         strSQL += "[HSFRemitted],"
         strSQL += "[HSFTaxTable],"
         strSQL += "[HSFEligibleWages],"
         strSQL += "[HSFRate],"
         strSQL += "[HSFAmount]) VALUES ("
         ' Each value is passed through utlData and concatenated into the statement text, with no
         ' parameters, so the text returned by these helpers is what reaches the database.
         strSQL += utlData.DbString(obj.RowID) & ","
         strSQL += utlData.DbString(obj.PayChequeID) & ","
         strSQL += utlData.DbStringDateTime(obj.DateCreated) & ","
         strSQL += utlData.DbString(obj.PayPeriodEndDate) & ","
         strSQL += utlData.DbString(obj.ChequeDate) & ","
         strSQL += utlData.DbString(obj.ChequeType) & ","
         ' Foreign-key columns (EmployeeID, TransactionID, PayChequeIDBeingReversed,
         ' WCBPayrollRemittanceID) go through DbStringFK, while plain columns use DbString; the
         ' update and the By... filters follow the same split.
         strSQL += utlData.DbStringFK(obj.EmployeeID) & ","
         strSQL += utlData.DbString(obj.ChequeNumber) & ","
         strSQL += utlData.DbString(obj.NetAmount) & ","
         strSQL += utlData.DbString(obj.GrossAmount) & ","
         strSQL += utlData.DbString(obj.Posted) & ","
         strSQL += utlData.DbStringFK(obj.TransactionID) & ","
         strSQL += utlData.DbStringFK(obj.PayChequeIDBeingReversed) & ","
         strSQL += utlData.DbStringFK(obj.WCBPayrollRemittanceID) & ","
         strSQL += utlData.DbString(obj.WCBTaxTable) & ","
         strSQL += utlData.DbString(obj.WCBEligibleWages) & ","
         strSQL += utlData.DbString(obj.WCBRate) & ","
         strSQL += utlData.DbString(obj.WCBAmount) & ","
         strSQL += utlData.DbString(obj.HSFRemitted) & ","
         strSQL += utlData.DbString(obj.HSFTaxTable) & ","
         strSQL += utlData.DbString(obj.HSFEligibleWages) & ","
         strSQL += utlData.DbString(obj.HSFRate) & ","
         strSQL += utlData.DbString(obj.HSFAmount) & ");"

         ' Execute runs the single INSERT statement; a result greater than zero is the only
         ' success signal returned to callers.
         intRows = glbConnections.Connection.Execute(strSQL)
         Return intRows
      End Function

      ''' <summary>
      ''' Updates a record in the PayCheques table
      ''' </summary>
      ''' <param name="obj">clsGXPayCheques to be Updated in the database</param>
      Public Shared Function Update(ByRef obj As clsGXPayCheques) As Integer

         Dim intRows As Integer
         Dim strSQL As String

         ' RowID and PayChequeID are not in the SET list: PayChequeID identifies the row in the
         ' WHERE clause, and RowID is never changed after insert.
         strSQL = "UPDATE [PayCheques] SET "
         strSQL += "[DateCreated] = " & utlData.DbStringDateTime(obj.DateCreated) & ","
         strSQL += "[PayPeriodEndDate] = " & utlData.DbString(obj.PayPeriodEndDate) & ","
         strSQL += "[ChequeDate] = " & utlData.DbString(obj.ChequeDate) & ","
         strSQL += "[ChequeType] = " & utlData.DbString(obj.ChequeType) & ","
         strSQL += "[EmployeeID] = " & utlData.DbStringFK(obj.EmployeeID) & ","
         strSQL += "[ChequeNumber] = " & utlData.DbString(obj.ChequeNumber) & ","
         strSQL += "[NetAmount] = " & utlData.DbString(obj.NetAmount) & ","
         strSQL += "[GrossAmount] = " & utlData.DbString(obj.GrossAmount) & ","
         strSQL += "[Posted] = " & utlData.DbString(obj.Posted) & ","
         strSQL += "[TransactionID] = " & utlData.DbStringFK(obj.TransactionID) & ","
         strSQL += "[PayChequeIDBeingReversed] = " & utlData.DbStringFK(obj.PayChequeIDBeingReversed) & ","
         strSQL += "[WCBPayrollRemittanceID] = " & utlData.DbStringFK(obj.WCBPayrollRemittanceID) & ","
         strSQL += "[WCBTaxTable] = " & utlData.DbString(obj.WCBTaxTable) & ","
         strSQL += "[WCBEligibleWages] = " & utlData.DbString(obj.WCBEligibleWages) & ","
         strSQL += "[WCBRate] = " & utlData.DbString(obj.WCBRate) & ","
         strSQL += "[WCBAmount] = " & utlData.DbString(obj.WCBAmount) & ","
         strSQL += "[HSFRemitted] = " & utlData.DbString(obj.HSFRemitted) & ","
         strSQL += "[HSFTaxTable] = " & utlData.DbString(obj.HSFTaxTable) & ","
         strSQL += "[HSFEligibleWages] = " & utlData.DbString(obj.HSFEligibleWages) & ","
         strSQL += "[HSFRate] = " & utlData.DbString(obj.HSFRate) & ","
         strSQL += "[HSFAmount] = " & utlData.DbString(obj.HSFAmount)

         ' The WHERE comes from GetPkWhereClause, so exactly the row whose PayChequeID matches is
         ' updated, and a return of 0 means no such row exists.
         strSQL += GetPkWhereClause(obj)

         intRows = glbConnections.Connection.Execute(strSQL)
         Return intRows
      End Function

      Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

         Dim strSQL As String

         ' Builds the normal SELECT first and then swaps its leading "SELECT " (7 characters) for
         ' a TOP clause, e.g. with intRows = 5 "SELECT [RowID], ..." becomes "SELECT TOP(5)
         ' [RowID], ...". This depends on the two-argument overload always starting with exactly
         ' "SELECT ".
         strSQL = GetSelectString(strWhere, strOrderBy)
         'Filter top x
         strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)

         Return strSQL
      End Function

      ''' <summary>
      ''' Produces the base query shared by every reader, list, dictionary and dataset method; the
      ''' filter and ordering are raw SQL fragments supplied by callers.
      ''' </summary>
      Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

         Dim strSQL As String

         strSQL = "SELECT "
         ' Column order here fixes the reader ordinals 0 to 22 that MapToObject reads, so this
         ' list and MapToObject must change together.
         strSQL += "[RowID], [PayChequeID], [DateCreated], [PayPeriodEndDate], [ChequeDate], [ChequeType], [EmployeeID], [ChequeNumber], [NetAmount], [GrossAmount], [Posted], [TransactionID], [PayChequeIDBeingReversed], [WCBPayrollRemittanceID], [WCBTaxTable], [WCBEligibleWages], [WCBRate], [WCBAmount], [HSFRemitted], [HSFTaxTable], [HSFEligibleWages], [HSFRate], [HSFAmount] "
         strSQL += "FROM [PayCheques]"
         ' Len returns 0 for both an empty string and Nothing, so either leaves out the WHERE or
         ' ORDER BY and selects all rows in database order.
         If (Len(strWhere) > 0) Then strSQL += " WHERE " & strWhere
         If (Len(strOrderBy) > 0) Then strSQL += " ORDER BY " & strOrderBy

         Return strSQL
      End Function

      ''' <summary>
      ''' Verify if a record in the PayCheques table exists
      ''' </summary>
      ''' <param name="strPayChequeID">Primary Key</param>
      ''' <returns>Boolean</returns>
      Public Shared Function Exists(ByVal strPayChequeID As String) As Boolean

         Dim strWhere As String = String.Empty

         ' Checks by primary key through Count, so the row is never loaded, only counted.
         strWhere = "[PayChequeID] = " & utlData.DbString(strPayChequeID)
         Return (Count(strWhere) > 0)

      End Function

      ''' <summary>
      ''' Count records in the PayCheques table based on a filter
      ''' </summary>
      ''' <param name="strWhere">WHERE clause to filter records</param>
      ''' <returns>Integer</returns>
      Public Shared Function Count(ByVal strWhere As String) As Integer
         ' strWhere is handed to the connection as a raw filter fragment; CountAll passes an empty
         ' string to count every row.
         Return glbConnections.Connection.Count("[PayCheques]", strWhere)
      End Function

      ''' <summary>
      ''' The returned text starts with a space, so Update can append it directly after its last SET
      ''' assignment.
      ''' </summary>
      Private Shared Function GetPkWhereClause(ByRef obj As clsGXPayCheques) As String
         Dim strWhere As String

         strWhere = " WHERE "
         strWhere += "[PayChequeID] = " & utlData.DbString(obj.PayChequeID)

         GetPkWhereClause = strWhere
      End Function

      ''' <summary>
      ''' Returns a DBReader object
      ''' </summary>
      ''' <param name="strWhere"></param>
      ''' <param name="strOrderBy"></param>
      ''' <returns></returns>
      Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
         ' The returned reader stays open; every caller here closes it after its Read loop.
         Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
      End Function

      ''' <summary>
      ''' Same as the two-argument version but limited to intRows rows via the TOP overload; without
      ''' an ORDER BY, which rows come back is up to the database.
      ''' </summary>
      Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
         Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
      End Function

      ''' <summary>
      ''' Returns a Dataset object
      ''' </summary>
      ''' <param name="strWhere"></param>
      ''' <param name="strOrderBy"></param>
      ''' <returns></returns>
      Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
         ' Uses the same SELECT as the readers but fills a DataSet, so no MapToObject mapping
         ' takes place.
         Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
      End Function

      ''' <summary>
      ''' Map the DbReader object to a DataBase object
      ''' </summary>
      ''' <param name="rdr">DataBase object</param>
      ''' <returns>clsGXPayCheques</returns>
      Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXPayCheques
         ' Builds a fresh object for the current reader row; the caller must already have advanced
         ' the reader with Read.
         Dim obj As New clsGXPayCheques

         ' Ordinal n is the nth column in GetSelectString's list, e.g. index 1 is PayChequeID and
         ' index 22 is HSFAmount.
         rdr.MapValue(obj.RowID, 0)
         rdr.MapValue(obj.PayChequeID, 1)
         rdr.MapValue(obj.DateCreated, 2)
         rdr.MapValue(obj.PayPeriodEndDate, 3)
         rdr.MapValue(obj.ChequeDate, 4)
         rdr.MapValue(obj.ChequeType, 5)
         rdr.MapValue(obj.EmployeeID, 6)
         rdr.MapValue(obj.ChequeNumber, 7)
         rdr.MapValue(obj.NetAmount, 8)
         rdr.MapValue(obj.GrossAmount, 9)
         rdr.MapValue(obj.Posted, 10)
         rdr.MapValue(obj.TransactionID, 11)
         rdr.MapValue(obj.PayChequeIDBeingReversed, 12)
         rdr.MapValue(obj.WCBPayrollRemittanceID, 13)
         rdr.MapValue(obj.WCBTaxTable, 14)
         rdr.MapValue(obj.WCBEligibleWages, 15)
         rdr.MapValue(obj.WCBRate, 16)
         rdr.MapValue(obj.WCBAmount, 17)
         rdr.MapValue(obj.HSFRemitted, 18)
         rdr.MapValue(obj.HSFTaxTable, 19)
         rdr.MapValue(obj.HSFEligibleWages, 20)
         rdr.MapValue(obj.HSFRate, 21)
         rdr.MapValue(obj.HSFAmount, 22)
         Return obj
      End Function

      ''' <summary>
      ''' Insert a record in the PayCheques table
      ''' </summary>
      ''' <param name="obj">clsGXPayCheques to be inserted in the database</param>
      ''' <returns>clsGXPayCheques</returns>
      Public Shared Function QuickInsert(ByRef obj As clsGXPayCheques) As clsGXPayCheques
         ' Objects that fail IsValidForInsertUpdateGen are rejected before any database call, and
         ' Nothing is returned.
         If (Not obj.IsValidForInsertUpdateGen()) Then
            Return Nothing
         End If

         ' Insert may have filled RowID, PayChequeID and DateCreated, so the returned object
         ' carries those generated values; 0 affected rows also yields Nothing.
         If (Insert(obj) > 0) Then
            Return obj
         Else
            Return Nothing
         End If
      End Function

      ''' <summary>
      ''' Returns a HashTable filled with data from the PayCheques table
      ''' </summary>
      ''' <param name="strWhere">Filter</param>
      ''' <param name="strOrderBy">Order by field</param>
      ''' <returns>HashTable</returns>
      Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
         ' Keys each row by GetListKey; Hashtable.Add throws ArgumentException if two rows yield
         ' the same key, which stops the loop before the reader is closed.
         Dim ht As New Hashtable
         Dim obj As clsGXPayCheques
         Dim rdr As clsDbReader

         rdr = GetDataReader(strWhere, strOrderBy)
         While (rdr.Read())
            obj = MapToObject(rdr)
            ht.Add(obj.GetListKey, obj)
         End While
         rdr.Close()

         Return ht
      End Function

      ''' <summary>
      ''' Returns a ArrayList filled with data from the PayCheques table
      ''' </summary>
      ''' <param name="strWhere">Filter</param>
      ''' <param name="strOrderBy">Order by field</param>
      ''' <returns>ArrayList</returns>
      Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
         ' Same read loop as GetList, but it returns an untyped ArrayList in reader order.
         Dim ar As New ArrayList
         Dim obj As clsGXPayCheques
         Dim rdr As clsDbReader

         rdr = GetDataReader(strWhere, strOrderBy)
         While (rdr.Read())
            obj = MapToObject(rdr)
            ar.Add(obj)
         End While
         rdr.Close()

         Return ar
      End Function

      ''' <summary>
      ''' Returns a List filled with data from the PayCheques table
      ''' </summary>
      ''' <param name="strWhere">Filter</param>
      ''' <param name="strOrderBy">Order by field</param>
      ''' <returns>List(Of clsGXPayCheques)</returns>
      Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXPayCheques)
         ' Rows are added in reader order, so strOrderBy decides the list order; no match gives an
         ' empty list, never Nothing.
         Dim ar As New List(Of clsGXPayCheques)
         Dim rdr As clsDbReader

         rdr = GetDataReader(strWhere, strOrderBy)
         Do While rdr.Read()
            ar.Add(MapToObject(rdr))
         Loop
         rdr.Close()

         Return ar
      End Function

      ''' <summary>
      ''' Like GetList but capped at intRows rows through the TOP form of the SELECT; pass an ORDER
      ''' BY to control which rows are kept.
      ''' </summary>
      Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXPayCheques)
         Dim ar As New List(Of clsGXPayCheques)
         Dim rdr As clsDbReader

         rdr = GetDataReader(strWhere, strOrderBy, intRows)
         Do While rdr.Read()
            ar.Add(MapToObject(rdr))
         Loop
         rdr.Close()

         Return ar
      End Function

      ''' <summary>
      ''' Returns a List filled with data from the PayCheques table
      ''' </summary>
      ''' <returns>List(Of clsGXPayCheques)</returns>
      Public Shared Function GetListAll() As List(Of clsGXPayCheques)
         ' Empty filter and ordering load the whole table.
         Return GetList("", "")
      End Function
      ''' <summary>
      ''' Returns a Dictionary filled with data from the PayCheques table
      ''' </summary>
      ''' <param name="strWhere">Filter</param>
      ''' <param name="strOrderBy">Order by field</param>
      ''' <returns>Dictionary(Of string, clsGXPayCheques)</returns>
      Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXPayCheques)
         ' Typed version of GetHashTable with the same GetListKey key and the same exception on a
         ' duplicate key.
         Dim ar As New Dictionary(Of String, clsGXPayCheques)
         Dim obj As clsGXPayCheques
         Dim rdr As clsDbReader

         rdr = GetDataReader(strWhere, strOrderBy)
         While (rdr.Read())
            obj = MapToObject(rdr)
            ar.Add(obj.GetListKey, obj)
         End While
         rdr.Close()

         Return ar
      End Function

      ''' <summary>
      ''' Returns a Dictionary filled with data from the PayCheques table
      ''' </summary>
      ''' <returns>Dictionary(Of String, clsGXPayCheques)</returns>
      Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXPayCheques)
         ' Loads every row, keyed by GetListKey.
         Return GetDictionary("", "")
      End Function

      ''' <summary>
      ''' Count all records in the PayCheques table
      ''' </summary>
      ''' <returns>Integer</returns>
      Public Shared Function CountAll() As Integer
         ' Counts the whole table by passing an empty filter to Count.
         Return Count("")
      End Function

      ''' <summary>
      ''' Get one object from the PayCheques table based on the primary keys
      ''' </summary>
      ''' <param name="strPayChequeID">Primary Key</param>
      ''' <returns>clsGXPayCheques</returns>
      Public Shared Function GetByKey(ByVal strPayChequeID As String) As clsGXPayCheques
         Dim obj As clsGXPayCheques
         Dim rdr As clsDbReader
         Dim strWhere As String = String.Empty

         obj = Nothing
         ' An empty key returns Nothing at once without querying.
         If (strPayChequeID = String.Empty) Then
            Return Nothing
         End If

         strWhere = "[PayChequeID] = " & utlData.DbString(strPayChequeID)
         rdr = GetDataReader(strWhere, "")
         ' If several rows matched, the loop keeps the last one read; with no match obj stays
         ' Nothing.
         Do While rdr.Read()
            obj = MapToObject(rdr)
         Loop
         rdr.Close()

         Return obj
      End Function

      ''' <summary>
      ''' Get one object from the PayCheques table based on the TransactionID
      ''' </summary>
      ''' <param name="strTransactionID">TransactionID</param>
      ''' <returns>clsGXPayCheques</returns>
      Public Shared Function GetByTransactionID(ByVal strTransactionID As String) As clsGXPayCheques
         Dim obj As clsGXPayCheques
         Dim rdr As clsDbReader
         Dim strWhere As String = String.Empty

         obj = Nothing

         ' Unlike GetByKey there is no empty-string check, so any value, including an empty one,
         ' is sent as a filter; with several matches the last row read is returned.
         strWhere = "[TransactionID] = " & utlData.DbString(strTransactionID)
         rdr = GetDataReader(strWhere, "")
         Do While rdr.Read()
            obj = MapToObject(rdr)
         Loop
         rdr.Close()

         Return obj
      End Function

      ''' <summary>
      ''' Get one object from the PayCheques table based on the RowID
      ''' </summary>
      ''' <param name="strRowID">RowID</param>
      ''' <returns>clsGXPayCheques</returns>
      Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXPayCheques
         Dim obj As clsGXPayCheques
         Dim rdr As clsDbReader
         Dim strWhere As String = String.Empty

         obj = Nothing

         ' Looks the row up by RowID rather than the key; the result is Nothing when no row
         ' matches.
         strWhere = "[RowID] = " & utlData.DbString(strRowID)
         rdr = GetDataReader(strWhere, "")
         Do While rdr.Read()
            obj = MapToObject(rdr)
         Loop
         rdr.Close()

         Return obj
      End Function

      ''' <summary>
      ''' Delete record from the PayCheques table
      ''' </summary>
      ''' <param name="strPayChequeID">Primary Key of the record to be Deleted from the database</param>
      ''' <returns>Integer</returns>
      Private Shared Function DeleteByKey(ByVal strPayChequeID As String) As Integer
         Dim intRows As Integer
         Dim strSQL As String

         ' Deletes by primary key only and returns the affected-row count, 0 when the key is not
         ' found.
         strSQL = "DELETE FROM [PayCheques] WHERE "
         strSQL += "[PayChequeID] = " & utlData.DbString(strPayChequeID)

         intRows = glbConnections.Connection.Execute(strSQL)
         Return intRows
      End Function

      ''' <summary>
      ''' Delete record from the PayCheques table
      ''' </summary>
      ''' <param name="obj">clsGXPayCheques to be Deleted from the database</param>
      ''' <returns>Integer</returns>
      Public Shared Function Delete(ByRef obj As clsGXPayCheques) As Integer
         ' Only PayChequeID is used; the rest of the object is ignored.
         Return DeleteByKey(obj.PayChequeID)
      End Function

      ''' <summary>
      ''' Delete record from the PayCheques table
      ''' </summary>
      ''' <param name="strWhere">Filter</param>
      ''' <returns>Integer</returns>
      Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
         Dim intReturn As Integer

         ' Loads the matching rows first and then deletes each by key, one DELETE per row, summing
         ' the counts, e.g. three matches give three statements and a return of 3 when all
         ' succeed.
         For Each obj As clsGXPayCheques In GetList(strWhere, "")
            intReturn += Delete(obj)
         Next
         Return intReturn
      End Function

      ''' <summary>
      ''' Delete record from the PayCheques table
      ''' </summary>
      ''' <returns>Integer</returns>
      Public Shared Function DeleteAll() As Integer
         ' An empty filter makes DeleteWhere load and delete every row one at a time.
         Return DeleteWhere("")
      End Function

      ''' <summary>
      ''' The By... helpers below format the foreign-key value with DbStringFK, as Insert and Update
      ''' write it, and pass an empty ordering.
      ''' </summary>
      Public Shared Function CountByEmployeeID(ByVal strEmployeeID As String) As Integer
         Return glbConnections.Connection.Count("[PayCheques]", "[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
      End Function

      ''' <summary>
      ''' Returns every cheque for the employee in database order; an empty list means none.
      ''' </summary>
      Public Shared Function GetListByEmployeeID(ByVal strEmployeeID As String) As List(Of clsGXPayCheques)
         Return GetList("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")
      End Function

      ''' <summary>
      ''' Keyed by GetListKey, so a duplicate key throws as in GetDictionary.
      ''' </summary>
      Public Shared Function GetDictionaryByEmployeeID(ByVal strEmployeeID As String) As Dictionary(Of String, clsGXPayCheques)
         Return GetDictionary("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID), "")
      End Function

      ''' <summary>
      ''' Goes through DeleteWhere, so each of the employee's cheques is loaded and deleted
      ''' separately.
      ''' </summary>
      Public Shared Function DeleteByEmployeeID(ByVal strEmployeeID As String) As Integer
         Return DeleteWhere("[EmployeeID] = " & utlData.DbStringFK(strEmployeeID))
      End Function

      ''' <summary>
      ''' Counts cheques whose TransactionID matches, formatted with DbStringFK.
      ''' </summary>
      Public Shared Function CountByTransactionID(ByVal strTransactionID As String) As Integer
         Return glbConnections.Connection.Count("[PayCheques]", "[TransactionID] = " & utlData.DbStringFK(strTransactionID))
      End Function

      Public Shared Function GetListByTransactionID(ByVal strTransactionID As String) As List(Of clsGXPayCheques)
         Return GetList("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")
      End Function

      Public Shared Function GetDictionaryByTransactionID(ByVal strTransactionID As String) As Dictionary(Of String, clsGXPayCheques)
         Return GetDictionary("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")
      End Function

      Public Shared Function DeleteByTransactionID(ByVal strTransactionID As String) As Integer
         Return DeleteWhere("[TransactionID] = " & utlData.DbStringFK(strTransactionID))
      End Function

      ''' <summary>
      ''' Counts the cheques that reference the given PayChequeID in PayChequeIDBeingReversed.
      ''' </summary>
      Public Shared Function CountByPayChequeIDBeingReversed(ByVal strPayChequeIDBeingReversed As String) As Integer
         Return glbConnections.Connection.Count("[PayCheques]", "[PayChequeIDBeingReversed] = " & utlData.DbStringFK(strPayChequeIDBeingReversed))
      End Function

      Public Shared Function GetListByPayChequeIDBeingReversed(ByVal strPayChequeIDBeingReversed As String) As List(Of clsGXPayCheques)
         Return GetList("[PayChequeIDBeingReversed] = " & utlData.DbStringFK(strPayChequeIDBeingReversed), "")
      End Function

      Public Shared Function GetDictionaryByPayChequeIDBeingReversed(ByVal strPayChequeIDBeingReversed As String) As Dictionary(Of String, clsGXPayCheques)
         Return GetDictionary("[PayChequeIDBeingReversed] = " & utlData.DbStringFK(strPayChequeIDBeingReversed), "")
      End Function

      Public Shared Function DeleteByPayChequeIDBeingReversed(ByVal strPayChequeIDBeingReversed As String) As Integer
         Return DeleteWhere("[PayChequeIDBeingReversed] = " & utlData.DbStringFK(strPayChequeIDBeingReversed))
      End Function

      ''' <summary>
      ''' Counts the cheques linked to the given WCBPayrollRemittanceID.
      ''' </summary>
      Public Shared Function CountByWCBPayrollRemittanceID(ByVal strWCBPayrollRemittanceID As String) As Integer
         Return glbConnections.Connection.Count("[PayCheques]", "[WCBPayrollRemittanceID] = " & utlData.DbStringFK(strWCBPayrollRemittanceID))
      End Function

      Public Shared Function GetListByWCBPayrollRemittanceID(ByVal strWCBPayrollRemittanceID As String) As List(Of clsGXPayCheques)
         Return GetList("[WCBPayrollRemittanceID] = " & utlData.DbStringFK(strWCBPayrollRemittanceID), "")
      End Function

      Public Shared Function GetDictionaryByWCBPayrollRemittanceID(ByVal strWCBPayrollRemittanceID As String) As Dictionary(Of String, clsGXPayCheques)
         Return GetDictionary("[WCBPayrollRemittanceID] = " & utlData.DbStringFK(strWCBPayrollRemittanceID), "")
      End Function

      Public Shared Function DeleteByWCBPayrollRemittanceID(ByVal strWCBPayrollRemittanceID As String) As Integer
         Return DeleteWhere("[WCBPayrollRemittanceID] = " & utlData.DbStringFK(strWCBPayrollRemittanceID))
      End Function

      ''' <summary>
      ''' Filters on Posted equal to the formatted False, keeping only unposted cheques.
      ''' </summary>
      Public Shared Function GetListNotPosted() As List(Of clsGXPayCheques)
         Return GetList("[Posted] = " & utlData.DbString(False), String.Empty)
      End Function

      Public Shared Function GetYTDWCBEligible(ByVal strProvince As String, ByVal intYear As Integer) As Dictionary(Of String, Decimal)

         Dim strSQL As String

         ' Sums WCBEligibleWages per EmployeeID, keeping only rows that have a
         ' WCBPayrollRemittanceID and whose WCBTaxTable equals strProvince.
         strSQL = "SELECT [EmployeeID], SUM([WCBEligibleWages])"
         strSQL += " FROM [PayCheques] "
         strSQL += " WHERE [WCBPayrollRemittanceID] IS NOT NULL"
         strSQL += " AND [WCBTaxTable] = " & utlData.DbString(strProvince)
         ' The range runs from January 1 to December 31 of intYear inclusive, so only ChequeDate
         ' decides which calendar year a cheque counts toward.
         strSQL += " AND [ChequeDate] BETWEEN "
         strSQL += "        " & utlData.DbString(New Date(intYear, 1, 1))
         strSQL += "    AND " & utlData.DbString(New Date(intYear, 12, 31))
         strSQL += " GROUP BY [EmployeeID]"

         ' Column 0 (EmployeeID) becomes the key and column 1 (the sum) the value; employees with
         ' no qualifying rows are absent rather than mapped to zero.
         Return glbConnections.Connection.GetDictionary(Of String, Decimal)(strSQL, 0, 1)
      End Function

      Public Shared Function GetYTDWCBAmount(ByVal strProvince As String, ByVal intYear As Integer) As Dictionary(Of String, Decimal)

         Dim strSQL As String

         ' Same filter and grouping as GetYTDWCBEligible but sums WCBAmount, so the two results
         ' share keys for the same province and year.
         strSQL = "SELECT [EmployeeID], SUM([WCBAmount])"
         strSQL += " FROM [PayCheques] "
         strSQL += " WHERE  [WCBPayrollRemittanceID] IS NOT NULL"
         strSQL += " AND [WCBTaxTable] = " & utlData.DbString(strProvince)
         strSQL += " AND [ChequeDate] BETWEEN "
         strSQL += "        " & utlData.DbString(New Date(intYear, 1, 1))
         strSQL += "    AND " & utlData.DbString(New Date(intYear, 12, 31))
         strSQL += " GROUP BY [EmployeeID]"

         Return glbConnections.Connection.GetDictionary(Of String, Decimal)(strSQL, 0, 1)
      End Function

   End Class
End Namespace
