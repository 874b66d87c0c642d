' Loads rows from the import database into typed objects, with one nested reader class per table:
' enterprise splits, field manager accounts, records and sales, historicals and their details, HSF
' history, invoice detail and invoice info. Most classes follow the same path. GetSelectString
' builds a SELECT with a fixed column list, GetDataReader or GetDataSet passes that text to the
' shared mobjImportDatahelper, and MapToObject copies the current row into a new iclsXxx object by
' column position. The public members then return one row through GetByKey, a list through
' GetArrayList, or a Hashtable through GetHashTable whose string key is the row's key columns
' joined with commas. Every query goes through that one shared helper field.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Text

Namespace AEDB
    Partial Public Class AEImport

        Partial Private Class iprvEnterpriseSplit

#Region " Private Methods "
            ''' <summary>
            ''' Builds an iclsEnterpriseSplit from the reader's current row by position: column 0 is
            ''' AcctNo, 1 is EnterpriseNo and 2 is Percent, the same order GetSelectString lists
            ''' them in. A NULL column is skipped, so that property keeps the default the new object
            ''' starts with. The caller must already have called Read and got True, because the
            ''' typed getters read the current row.
            ''' </summary>
            Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsEnterpriseSplit
                Dim oObj As New iclsEnterpriseSplit

                If Not rdr.IsDBNull(0) Then oObj.AcctNo = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then oObj.EnterpriseNo = rdr.GetInt32(1)
                ' Percent is read with GetDouble, so the provider must return the column as a
                ' double; OleDbDataReader throws InvalidCastException for another numeric type
                ' instead of converting it.
                If Not rdr.IsDBNull(2) Then oObj.Percent = rdr.GetDouble(2)

                MapToObject = oObj
            End Function

            ''' <summary>
            ''' Returns an open reader over the full column list, and the caller must Close it. The
            ''' other classes in this file do this after their loops.
            ''' </summary>
            Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
                GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
            End Function

            ''' <summary>
            ''' Runs the same query text as GetDataReader, but the helper returns the result as a
            ''' DataSet instead of a forward-only reader.
            ''' </summary>
            Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
                GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
            End Function

            ''' <summary>
            ''' sWhere and sOrderBy are inserted verbatim after the WHERE and ORDER BY keywords, so
            ''' callers pass complete SQL fragments with any quotes already doubled. An empty
            ''' string, or Nothing since Len returns 0 for it, leaves that clause out. For example,
            ''' sWhere "AcctNo = 5" with an empty sOrderBy gives "SELECT AcctNo, EnterpriseNo,
            ''' [Percent] FROM Enterprise_Split WHERE AcctNo = 5".
            ''' </summary>
            Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
                Dim sb As New StringBuilder(500)

                sb.Append("SELECT ")
                ' Percent is bracketed so the SQL parser reads it as a column name and not as a
                ' keyword.
                sb.Append("AcctNo, EnterpriseNo, [Percent] ")
                sb.Append("FROM Enterprise_Split")
                If Len(sWhere) > 0 Then sb.Append(" WHERE " & sWhere)
                If Len(sOrderBy) > 0 Then sb.Append(" ORDER BY " & sOrderBy)

                GetSelectString = sb.ToString
            End Function
#End Region

        End Class

        ''' <summary>
        ''' Reads Field_Manager_Accounts. Each row is identified by the three text columns
        ''' DatabaseID, CropID and RecordType and carries one integer AcctNo.
        ''' </summary>
        Private Class iprvFieldManagerAccounts

            ''' <summary>
            ''' Looks up one row by its three key values. Each value goes inside a quoted literal
            ''' with every single quote doubled, so O'Neil becomes 'O''Neil' and the quote stays
            ''' part of the value. Returns Nothing when no row matches. If several rows match, only
            ''' the first one read is mapped.
            ''' </summary>
            Public Shared Function GetByKey(ByVal sDatabaseID As String, ByVal sCropID As String, ByVal sRecordType As String) As iclsFieldManagerAccounts
                Dim sb As New StringBuilder(500)
                Dim rdr As OleDbDataReader
                Dim obj As iclsFieldManagerAccounts = Nothing

                ' This query selects * instead of the fixed column list, and MapToObject reads by
                ' position. The mapping therefore relies on the table's own column order being
                ' DatabaseID, CropID, RecordType, AcctNo.
                sb.Append("SELECT * FROM Field_Manager_Accounts")
                sb.Append(" WHERE ")
                sb.Append("DatabaseID = '" & Replace(sDatabaseID, "'", "''") & "' AND ")
                sb.Append("CropID = '" & Replace(sCropID, "'", "''") & "' AND ")
                sb.Append("RecordType = '" & Replace(sRecordType, "'", "''") & "'")

                rdr = mobjImportDatahelper.GetDataReader(sb.ToString)
                If rdr.Read Then obj = MapToObject(rdr)
                ' The reader is closed after the single Read, and any further matching rows are
                ' never read.
                rdr.Close()

                GetByKey = obj

            End Function

            ''' <summary>
            ''' Empty filter strings leave out both WHERE and ORDER BY, so every row of the table is
            ''' loaded in the order the database returns it.
            ''' </summary>
            Public Shared Function GetHashTableAll() As Hashtable
                GetHashTableAll = GetHashTable("", "")
            End Function

            ''' <summary>
            ''' Builds a Hashtable of every matching row, keyed by the text
            ''' "DatabaseID,CropID,RecordType". The Finally block closes the reader even when
            ''' GetString, MapToObject or Add throws partway through the loop.
            ''' </summary>
            Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim ht As New Hashtable
                Dim obj As iclsFieldManagerAccounts

                Try
                    While rdr.Read
                        obj = MapToObject(rdr)
                        ' A VB array declared (4) has five slots, indexes 0 to 4. They hold the
                        ' three key parts with a comma between each pair, and String.Concat joins
                        ' them, so "D1", "WHEAT" and "S" give "D1,WHEAT,S".
                        Dim oTmpArray(4) As String
                        ' The key parts are read with GetString and no NULL check, so a NULL key
                        ' column throws here even though MapToObject skips NULLs.
                        oTmpArray(0) = rdr.GetString(0)
                        oTmpArray(1) = ","
                        oTmpArray(2) = rdr.GetString(1)
                        oTmpArray(3) = ","
                        oTmpArray(4) = rdr.GetString(2)
                        ' Hashtable.Add throws ArgumentException when two rows produce the same
                        ' key string, and that ends the load. Because the parts are joined with
                        ' plain commas, a key part that contains a comma can produce the same text
                        ' as a different row.
                        ht.Add((String.Concat(oTmpArray)), obj)
                    End While
                Finally
                    rdr.Close()
                End Try

                GetHashTable = ht

            End Function

            Public Shared Function GetArrayListAll() As ArrayList
                GetArrayListAll = GetArrayList("", "")
            End Function

            ''' <summary>
            ''' Returns one object per row in reader order. Unlike GetHashTable, this keeps rows
            ''' with duplicate keys and never reads the key columns with GetString outside
            ''' MapToObject.
            ''' </summary>
            Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim al As New ArrayList
                Dim obj As iclsFieldManagerAccounts

                While rdr.Read
                    obj = MapToObject(rdr)
                    al.Add(obj)
                End While

                rdr.Close()

                GetArrayList = al

            End Function

            ''' <summary>
            ''' Positions 0 to 2 are the text key columns and position 3 is AcctNo as Int32. This
            ''' order must match GetSelectString's column list, and the table's column order for
            ''' GetByKey's SELECT *.
            ''' </summary>
            Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsFieldManagerAccounts
                Dim oObj As New iclsFieldManagerAccounts

                If Not rdr.IsDBNull(0) Then oObj.DatabaseID = rdr.GetString(0)
                If Not rdr.IsDBNull(1) Then oObj.CropID = rdr.GetString(1)
                If Not rdr.IsDBNull(2) Then oObj.RecordType = rdr.GetString(2)
                If Not rdr.IsDBNull(3) Then oObj.AcctNo = rdr.GetInt32(3)

                MapToObject = oObj
            End Function

            Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
                GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
                GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
            End Function

            ''' <summary>
            ''' The fixed column list sets the positions that MapToObject and GetHashTable read, so
            ''' adding or reordering a column here means changing both of them.
            ''' </summary>
            Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
                Dim sb As New StringBuilder(500)

                sb.Append("SELECT ")
                sb.Append("DatabaseID, CropID, RecordType, AcctNo ")
                sb.Append("FROM Field_Manager_Accounts")
                If Len(sWhere) > 0 Then sb.Append(" WHERE " & sWhere)
                If Len(sOrderBy) > 0 Then sb.Append(" ORDER BY " & sOrderBy)

                GetSelectString = sb.ToString
            End Function
        End Class

        ''' <summary>
        ''' Reads Field_Manager_Records. Each row is identified by the text columns DatabaseID,
        ''' RecordType and RowID and holds an integer TransactionNo.
        ''' </summary>
        Private Class iprvFieldManagerRecords

            ''' <summary>
            ''' Uses the same quote-doubling lookup as the accounts class, but the third key is
            ''' RowID, and it is compared as quoted text even when it holds only digits.
            ''' </summary>
            Public Shared Function GetByKey(ByVal sDatabaseID As String, ByVal sRecordType As String, ByVal sRowID As String) As iclsFieldManagerRecords
                Dim sb As New StringBuilder(500)
                Dim rdr As OleDbDataReader
                Dim obj As iclsFieldManagerRecords = Nothing

                sb.Append("SELECT * FROM Field_Manager_Records")
                sb.Append(" WHERE ")
                sb.Append("DatabaseID = '" & Replace(sDatabaseID, "'", "''") & "' AND ")
                sb.Append("RecordType = '" & Replace(sRecordType, "'", "''") & "' AND ")
                sb.Append("RowID = '" & Replace(sRowID, "'", "''") & "'")

                rdr = mobjImportDatahelper.GetDataReader(sb.ToString)
                If rdr.Read Then obj = MapToObject(rdr)
                rdr.Close()

                GetByKey = obj

            End Function

            Public Shared Function GetHashTableAll() As Hashtable
                GetHashTableAll = GetHashTable("", "")
            End Function

            ''' <summary>
            ''' Keys each row as "DatabaseID,RecordType,RowID", so "D1", "S" and "17" give
            ''' "D1,S,17". A duplicate key makes Add throw, and a NULL key column makes GetString
            ''' throw.
            ''' </summary>
            Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim ht As New Hashtable
                Dim obj As iclsFieldManagerRecords

                While rdr.Read
                    obj = MapToObject(rdr)
                    Dim oTmpArray(4) As String
                    oTmpArray(0) = rdr.GetString(0)
                    oTmpArray(1) = ","
                    oTmpArray(2) = rdr.GetString(1)
                    oTmpArray(3) = ","
                    oTmpArray(4) = rdr.GetString(2)
                    ht.Add((String.Concat(oTmpArray)), obj)
                End While

                rdr.Close()

                GetHashTable = ht

            End Function

            Public Shared Function GetArrayListAll() As ArrayList
                GetArrayListAll = GetArrayList("", "")
            End Function

            ''' <summary>
            ''' Collects every matching record in reader order. The list has no keys, so rows whose
            ''' key columns repeat or are NULL are still returned.
            ''' </summary>
            Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim al As New ArrayList
                Dim obj As iclsFieldManagerRecords

                While rdr.Read
                    obj = MapToObject(rdr)
                    al.Add(obj)
                End While

                rdr.Close()

                GetArrayList = al

            End Function

            ''' <summary>
            ''' Maps the three text key columns at positions 0 to 2 and TransactionNo at position 3,
            ''' which must be stored as Int32.
            ''' </summary>
            Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsFieldManagerRecords
                Dim oObj As New iclsFieldManagerRecords

                If Not rdr.IsDBNull(0) Then oObj.DatabaseID = rdr.GetString(0)
                If Not rdr.IsDBNull(1) Then oObj.RecordType = rdr.GetString(1)
                If Not rdr.IsDBNull(2) Then oObj.RowID = rdr.GetString(2)
                If Not rdr.IsDBNull(3) Then oObj.TransactionNo = rdr.GetInt32(3)

                MapToObject = oObj
            End Function

            Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
                GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
                GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
                Dim sb As New StringBuilder(500)

                sb.Append("SELECT ")
                sb.Append("DatabaseID, RecordType, RowID, TransactionNo ")
                sb.Append("FROM Field_Manager_Records")
                If Len(sWhere) > 0 Then sb.Append(" WHERE " & sWhere)
                If Len(sOrderBy) > 0 Then sb.Append(" ORDER BY " & sOrderBy)

                GetSelectString = sb.ToString
            End Function
        End Class

        ''' <summary>
        ''' Reads Field_Manager_Sale, which has one row per DatabaseID and CropID pair. Each row
        ''' holds a Type, an AcctNo, a CardNo, a UsePSA text value and nine further account numbers.
        ''' </summary>
        Private Class iprvFieldManagerSale

            ''' <summary>
            ''' Matches both text keys as quoted, quote-doubled literals. Returns Nothing when no
            ''' row has that pair.
            ''' </summary>
            Public Shared Function GetByKey(ByVal sDatabaseID As String, ByVal sCropID As String) As iclsFieldManagerSale
                Dim sb As New StringBuilder(500)
                Dim rdr As OleDbDataReader
                Dim obj As iclsFieldManagerSale = Nothing

                sb.Append("SELECT * FROM Field_Manager_Sale")
                sb.Append(" WHERE ")
                sb.Append("DatabaseID = '" & Replace(sDatabaseID, "'", "''") & "' AND ")
                sb.Append("CropID = '" & Replace(sCropID, "'", "''") & "'")

                rdr = mobjImportDatahelper.GetDataReader(sb.ToString)
                If rdr.Read Then obj = MapToObject(rdr)
                rdr.Close()

                GetByKey = obj

            End Function

            Public Shared Function GetHashTableAll() As Hashtable
                GetHashTableAll = GetHashTable("", "")
            End Function

            ''' <summary>
            ''' The key is "DatabaseID,CropID" built by direct concatenation, so "D1" and "CANOLA"
            ''' give "D1,CANOLA". The Finally block closes the reader even when a duplicate key
            ''' makes Add throw.
            ''' </summary>
            Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim ht As New Hashtable
                Dim obj As iclsFieldManagerSale

                Try
                    While rdr.Read
                        obj = MapToObject(rdr)
                        ht.Add(rdr.GetString(0) & "," & rdr.GetString(1), obj)
                    End While
                Finally
                    rdr.Close()
                End Try

                GetHashTable = ht

            End Function

            Public Shared Function GetArrayListAll() As ArrayList
                GetArrayListAll = GetArrayList("", "")
            End Function

            Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim al As New ArrayList
                Dim obj As iclsFieldManagerSale

                While rdr.Read
                    obj = MapToObject(rdr)
                    al.Add(obj)
                End While

                rdr.Close()

                GetArrayList = al

            End Function

            ''' <summary>
            ''' Maps fifteen columns by position. Positions 0 to 2 are text, 3 and 4 are AcctNo and
            ''' CardNo, 5 is UsePSA, 6 to 11 are the six deduction accounts, 12 and 13 are the two
            ''' rebate accounts, and 14 is the adjustment account. Each NULL is skipped, so an unset
            ''' account number keeps the object's starting value.
            ''' </summary>
            Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsFieldManagerSale
                Dim oObj As New iclsFieldManagerSale

                If Not rdr.IsDBNull(0) Then oObj.DatabaseID = rdr.GetString(0)
                If Not rdr.IsDBNull(1) Then oObj.CropID = rdr.GetString(1)
                If Not rdr.IsDBNull(2) Then oObj.Type = rdr.GetString(2)
                If Not rdr.IsDBNull(3) Then oObj.AcctNo = rdr.GetInt32(3)
                If Not rdr.IsDBNull(4) Then oObj.CardNo = rdr.GetInt32(4)
                ' UsePSA is read with GetString, so the object gets the stored characters as they
                ' are, with no conversion to a Boolean.
                If Not rdr.IsDBNull(5) Then oObj.UsePSA = rdr.GetString(5)
                If Not rdr.IsDBNull(6) Then oObj.SaleDeduction1AcctNo = rdr.GetInt32(6)
                If Not rdr.IsDBNull(7) Then oObj.SaleDeduction2AcctNo = rdr.GetInt32(7)
                If Not rdr.IsDBNull(8) Then oObj.SaleDeduction3AcctNo = rdr.GetInt32(8)
                If Not rdr.IsDBNull(9) Then oObj.SaleDeduction4AcctNo = rdr.GetInt32(9)
                If Not rdr.IsDBNull(10) Then oObj.SaleDeduction5AcctNo = rdr.GetInt32(10)
                If Not rdr.IsDBNull(11) Then oObj.SaleDeduction6AcctNo = rdr.GetInt32(11)
                If Not rdr.IsDBNull(12) Then oObj.SaleRebate1AcctNo = rdr.GetInt32(12)
                If Not rdr.IsDBNull(13) Then oObj.SaleRebate2AcctNo = rdr.GetInt32(13)
                If Not rdr.IsDBNull(14) Then oObj.AdjustmentAcctNo = rdr.GetInt32(14)

                MapToObject = oObj
            End Function

            Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
                GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
                GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
                Dim sb As New StringBuilder(500)

                sb.Append("SELECT ")
                ' The order of this list defines positions 0 to 14 as MapToObject reads them. A
                ' column inserted anywhere but the end shifts every later position.
                sb.Append("DatabaseID, CropID, Type, AcctNo, CardNo, UsePSA, SaleDeduction1AcctNo, SaleDeduction2AcctNo, SaleDeduction3AcctNo, SaleDeduction4AcctNo, SaleDeduction5AcctNo, SaleDeduction6AcctNo, SaleRebate1AcctNo, SaleRebate2AcctNo, AdjustmentAcctNo ")
                sb.Append("FROM Field_Manager_Sale")
                If Len(sWhere) > 0 Then sb.Append(" WHERE " & sWhere)
                If Len(sOrderBy) > 0 Then sb.Append(" ORDER BY " & sOrderBy)

                GetSelectString = sb.ToString
            End Function
        End Class

        ''' <summary>
        ''' Reads Historicals, which has one row per integer HistoricalNo holding a type, a card
        ''' number, a Number text, a change date, an amount and a referenced transaction number.
        ''' </summary>
        Private Class iprvHistoricals

            ''' <summary>
            ''' The integer key is written into the SQL without quotes. It is formatted with the
            ''' provider in glbCulture.AppNeutral instead of the thread's current culture.
            ''' </summary>
            Public Shared Function GetByKey(ByVal iHistoricalNo As Integer) As iclsHistoricals
                Dim sb As New StringBuilder(500)
                Dim rdr As OleDbDataReader
                Dim obj As iclsHistoricals = Nothing

                sb.Append("SELECT * FROM Historicals")
                sb.Append(" WHERE ")
                sb.Append("HistoricalNo = " & iHistoricalNo.ToString(glbCulture.AppNeutral))

                rdr = mobjImportDatahelper.GetDataReader(sb.ToString)
                If rdr.Read Then obj = MapToObject(rdr)
                rdr.Close()

                GetByKey = obj

            End Function

            Public Shared Function GetHashTableAll() As Hashtable
                GetHashTableAll = GetHashTable("", "")
            End Function

            ''' <summary>
            ''' Keyed by HistoricalNo alone, turned to text, so 42 becomes "42". Callers must look
            ''' up with that same plain ToString form.
            ''' </summary>
            Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim ht As New Hashtable
                Dim obj As iclsHistoricals

                While rdr.Read
                    obj = MapToObject(rdr)
                    ht.Add(rdr.GetInt32(0).ToString, obj)
                End While

                rdr.Close()

                GetHashTable = ht

            End Function

            Public Shared Function GetArrayListAll() As ArrayList
                GetArrayListAll = GetArrayList("", "")
            End Function

            Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim al As New ArrayList
                Dim obj As iclsHistoricals

                While rdr.Read
                    obj = MapToObject(rdr)
                    al.Add(obj)
                End While

                rdr.Close()

                GetArrayList = al

            End Function

            ''' <summary>
            ''' ChgDate is read with GetDateTime and Amount with GetDecimal, so Amount keeps its
            ''' exact decimal value instead of becoming a double.
            ''' </summary>
            Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsHistoricals
                Dim oObj As New iclsHistoricals

                If Not rdr.IsDBNull(0) Then oObj.HistoricalNo = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then oObj.HistoricalType = rdr.GetString(1)
                If Not rdr.IsDBNull(2) Then oObj.CardNo = rdr.GetInt32(2)
                If Not rdr.IsDBNull(3) Then oObj.Number = rdr.GetString(3)
                If Not rdr.IsDBNull(4) Then oObj.ChgDate = rdr.GetDateTime(4)
                If Not rdr.IsDBNull(5) Then oObj.Amount = rdr.GetDecimal(5)
                If Not rdr.IsDBNull(6) Then oObj.RefTransNo = rdr.GetInt32(6)

                MapToObject = oObj
            End Function

            Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
                GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
                GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
                Dim sb As New StringBuilder(500)

                sb.Append("SELECT ")
                ' Number is bracketed, like Percent, Year and Month elsewhere in this file, so it
                ' is read as a column name.
                sb.Append("HistoricalNo, HistoricalType, CardNo, [Number], ChgDate, Amount, RefTransNo ")
                sb.Append("FROM Historicals")
                If Len(sWhere) > 0 Then sb.Append(" WHERE " & sWhere)
                If Len(sOrderBy) > 0 Then sb.Append(" ORDER BY " & sOrderBy)

                GetSelectString = sb.ToString
            End Function
        End Class

        ''' <summary>
        ''' Reads Historicals_Details, whose line rows sit under a HistoricalNo and are numbered by
        ''' HistoricalDetailNo. Each row has a type, an account, an amount and GST and PST amounts.
        ''' </summary>
        Private Class iprvHistoricalsDetails

            ''' <summary>
            ''' Both integers go into the WHERE clause without quotes, so 42 and 3 give
            ''' "HistoricalNo = 42 AND HistoricalDetailNo = 3".
            ''' </summary>
            Public Shared Function GetByKey(ByVal iHistoricalNo As Integer, ByVal iHistoricalDetailNo As Integer) As iclsHistoricalsDetails
                Dim sb As New StringBuilder(500)
                Dim rdr As OleDbDataReader
                Dim obj As iclsHistoricalsDetails = Nothing

                sb.Append("SELECT * FROM Historicals_Details")
                sb.Append(" WHERE ")
                sb.Append("HistoricalNo = " & iHistoricalNo.ToString(glbCulture.AppNeutral) & " AND ")
                sb.Append("HistoricalDetailNo = " & iHistoricalDetailNo.ToString(glbCulture.AppNeutral))

                rdr = mobjImportDatahelper.GetDataReader(sb.ToString)
                If rdr.Read Then obj = MapToObject(rdr)
                rdr.Close()

                GetByKey = obj

            End Function

            Public Shared Function GetHashTableAll() As Hashtable
                GetHashTableAll = GetHashTable("", "")
            End Function

            ''' <summary>
            ''' The key is "HistoricalNo,HistoricalDetailNo", so the details of historical 42 are
            ''' stored as "42,1", "42,2" and so on.
            ''' </summary>
            Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim ht As New Hashtable
                Dim obj As iclsHistoricalsDetails

                While rdr.Read
                    obj = MapToObject(rdr)
                    ht.Add(rdr.GetInt32(0).ToString & "," & rdr.GetInt32(1).ToString, obj)
                End While

                rdr.Close()

                GetHashTable = ht

            End Function

            Public Shared Function GetArrayListAll() As ArrayList
                GetArrayListAll = GetArrayList("", "")
            End Function

            Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim al As New ArrayList
                Dim obj As iclsHistoricalsDetails

                While rdr.Read
                    obj = MapToObject(rdr)
                    al.Add(obj)
                End While

                rdr.Close()

                GetArrayList = al

            End Function

            ''' <summary>
            ''' Amount, GSTAmount and PSTAmount are each read on their own with GetDecimal. The
            ''' mapping does not add the taxes together or check them against Amount.
            ''' </summary>
            Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsHistoricalsDetails
                Dim oObj As New iclsHistoricalsDetails

                If Not rdr.IsDBNull(0) Then oObj.HistoricalNo = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then oObj.HistoricalDetailNo = rdr.GetInt32(1)
                If Not rdr.IsDBNull(2) Then oObj.Type = rdr.GetString(2)
                If Not rdr.IsDBNull(3) Then oObj.AcctNo = rdr.GetInt32(3)
                If Not rdr.IsDBNull(4) Then oObj.Amount = rdr.GetDecimal(4)
                If Not rdr.IsDBNull(5) Then oObj.GSTAmount = rdr.GetDecimal(5)
                If Not rdr.IsDBNull(6) Then oObj.PSTAmount = rdr.GetDecimal(6)

                MapToObject = oObj
            End Function

            Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
                GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
                GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
                Dim sb As New StringBuilder(500)

                sb.Append("SELECT ")
                sb.Append("HistoricalNo, HistoricalDetailNo, Type, AcctNo, Amount, GSTAmount, PSTAmount ")
                sb.Append("FROM Historicals_Details")
                If Len(sWhere) > 0 Then sb.Append(" WHERE " & sWhere)
                If Len(sOrderBy) > 0 Then sb.Append(" ORDER BY " & sOrderBy)

                GetSelectString = sb.ToString
            End Function
        End Class

        ''' <summary>
        ''' Reads HSF_History, which holds one Rate for each Year and Month pair.
        ''' </summary>
        Private Class iprvHSFHistory

            ''' <summary>
            ''' Year and Month are bracketed so the SQL reads them as column names and not as the
            ''' functions with the same names.
            ''' </summary>
            Public Shared Function GetByKey(ByVal iYear As Integer, ByVal iMonth As Integer) As iclsHSFHistory
                Dim sb As New StringBuilder(500)
                Dim rdr As OleDbDataReader
                Dim obj As iclsHSFHistory = Nothing

                sb.Append("SELECT * FROM HSF_History")
                sb.Append(" WHERE ")
                sb.Append("[Year] = " & iYear.ToString(glbCulture.AppNeutral) & " AND ")
                sb.Append("[Month] = " & iMonth.ToString(glbCulture.AppNeutral))

                rdr = mobjImportDatahelper.GetDataReader(sb.ToString)
                If rdr.Read Then obj = MapToObject(rdr)
                rdr.Close()

                GetByKey = obj

            End Function

            Public Shared Function GetHashTableAll() As Hashtable
                GetHashTableAll = GetHashTable("", "")
            End Function

            ''' <summary>
            ''' The key is "Year,Month" with no zero padding, so month 7 ends in ",7" and month 10
            ''' ends in ",10". Lookups must build the key the same way.
            ''' </summary>
            Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim ht As New Hashtable
                Dim obj As iclsHSFHistory

                While rdr.Read
                    obj = MapToObject(rdr)
                    ht.Add(rdr.GetInt32(0).ToString & "," & rdr.GetInt32(1).ToString, obj)
                End While

                rdr.Close()

                GetHashTable = ht

            End Function

            Public Shared Function GetArrayListAll() As ArrayList
                GetArrayListAll = GetArrayList("", "")
            End Function

            Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim al As New ArrayList
                Dim obj As iclsHSFHistory

                While rdr.Read
                    obj = MapToObject(rdr)
                    al.Add(obj)
                End While

                rdr.Close()

                GetArrayList = al

            End Function

            Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsHSFHistory
                Dim oObj As New iclsHSFHistory

                If Not rdr.IsDBNull(0) Then oObj.Year = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then oObj.Month = rdr.GetInt32(1)
                ' Rate is read as a double. Year and Month at positions 0 and 1 must come back as
                ' Int32, or GetInt32 throws.
                If Not rdr.IsDBNull(2) Then oObj.Rate = rdr.GetDouble(2)

                MapToObject = oObj
            End Function

            Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
                GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
                GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
                Dim sb As New StringBuilder(500)

                sb.Append("SELECT ")
                sb.Append("[Year], [Month], Rate ")
                sb.Append("FROM HSF_History")
                If Len(sWhere) > 0 Then sb.Append(" WHERE " & sWhere)
                If Len(sOrderBy) > 0 Then sb.Append(" ORDER BY " & sOrderBy)

                GetSelectString = sb.ToString
            End Function
        End Class

        ''' <summary>
        ''' Reads Invoice_Detail, the line items of an invoice, keyed by InvoiceNo and LineNo.
        ''' </summary>
        Private Class iprvInvoiceDetail

            Public Shared Function GetByKey(ByVal iInvoiceNo As Integer, ByVal iLineNo As Integer) As iclsInvoiceDetail
                Dim sb As New StringBuilder(500)
                Dim rdr As OleDbDataReader
                Dim obj As iclsInvoiceDetail = Nothing

                sb.Append("SELECT * FROM Invoice_Detail")
                sb.Append(" WHERE ")
                sb.Append("InvoiceNo = " & iInvoiceNo.ToString(glbCulture.AppNeutral) & " AND ")
                sb.Append("LineNo = " & iLineNo.ToString(glbCulture.AppNeutral))

                rdr = mobjImportDatahelper.GetDataReader(sb.ToString)
                If rdr.Read Then obj = MapToObject(rdr)
                rdr.Close()

                GetByKey = obj

            End Function

            Public Shared Function GetHashTableAll() As Hashtable
                GetHashTableAll = GetHashTable("", "")
            End Function

            ''' <summary>
            ''' Each line is keyed "InvoiceNo,LineNo", for example "105,3". Two rows with the same
            ''' pair make Add throw.
            ''' </summary>
            Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim ht As New Hashtable
                Dim obj As iclsInvoiceDetail

                While rdr.Read
                    obj = MapToObject(rdr)
                    ht.Add(rdr.GetInt32(0).ToString & "," & rdr.GetInt32(1).ToString, obj)
                End While

                rdr.Close()

                GetHashTable = ht

            End Function

            Public Shared Function GetArrayListAll() As ArrayList
                GetArrayListAll = GetArrayList("", "")
            End Function

            Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
                Dim rdr As OleDbDataReader = GetDataReader(sWhere, sOrderBy)
                Dim al As New ArrayList
                Dim obj As iclsInvoiceDetail

                While rdr.Read
                    obj = MapToObject(rdr)
                    al.Add(obj)
                End While

                rdr.Close()

                GetArrayList = al

            End Function

            ''' <summary>
            ''' Quantity is a double, while UnitPrice, Amount, GST and PST are decimals. Amount is
            ''' taken as stored and is not recomputed from Quantity times UnitPrice.
            ''' </summary>
            Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsInvoiceDetail
                Dim oObj As New iclsInvoiceDetail

                If Not rdr.IsDBNull(0) Then oObj.InvoiceNo = rdr.GetInt32(0)
                If Not rdr.IsDBNull(1) Then oObj.LineNo = rdr.GetInt32(1)
                If Not rdr.IsDBNull(2) Then oObj.Description = rdr.GetString(2)
                If Not rdr.IsDBNull(3) Then oObj.Quantity = rdr.GetDouble(3)
                If Not rdr.IsDBNull(4) Then oObj.QuantityLabel = rdr.GetString(4)
                If Not rdr.IsDBNull(5) Then oObj.UnitPrice = rdr.GetDecimal(5)
                If Not rdr.IsDBNull(6) Then oObj.Amount = rdr.GetDecimal(6)
                If Not rdr.IsDBNull(7) Then oObj.GST = rdr.GetDecimal(7)
                If Not rdr.IsDBNull(8) Then oObj.PST = rdr.GetDecimal(8)

                MapToObject = oObj
            End Function

            Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
                GetDataReader = mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
                GetDataSet = mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
            End Function

            Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
                Dim sb As New StringBuilder(500)

                sb.Append("SELECT ")
                sb.Append("InvoiceNo, LineNo, Description, Quantity, QuantityLabel, UnitPrice, Amount, GST, PST ")
                sb.Append("FROM Invoice_Detail")
                If Len(sWhere) > 0 Then sb.Append(" WHERE " & sWhere)
                If Len(sOrderBy) > 0 Then sb.Append(" ORDER BY " & sOrderBy)

                GetSelectString = sb.ToString
            End Function
        End Class

        Partial Private Class iprvInvoiceInfo

            ''' <summary>
            ''' The query has no WHERE clause, so the result is the first row Invoice_Info returns,
            ''' or Nothing if the table is empty. Any later rows are ignored.
            ''' </summary>
            Public Shared Function GetByKey() As iclsInvoiceInfo
                Dim sb As New StringBuilder(500)
                Dim rdr As OleDbDataReader
                Dim obj As iclsInvoiceInfo = Nothing

                sb.Append("SELECT * FROM Invoice_Info")

                rdr = mobjImportDatahelper.GetDataReader(sb.ToString)
                If rdr.Read Then obj = MapToObject(rdr)
                rdr.Close()

                GetByKey = obj

            End Function

            ''' <summary>
            ''' Loads every Invoice_Info row through GetHashTable with no WHERE or ORDER BY clause.
            ''' </summary>
            Public Shared Function GetHashTableAll() As Hashtable
                GetHashTableAll = GetHashTable("", "")
            End Function

        End Class

    End Class
End Namespace
