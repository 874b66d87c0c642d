' Loads rows from several tables of the import database into entity objects, with one nested
' reader class per table: memorized transactions, optional/mandatory inventory, past-year figures,
' past-year balances, payroll settings, pay types and personal tax data. Most classes share one
' pattern. GetSelectString builds a SELECT with a fixed column list and an optional WHERE and
' ORDER BY. GetDataReader runs it through the shared mobjImportDatahelper. MapToObject then copies
' the current row into a new entity by column position. GetHashTable and GetArrayList drain the
' reader into keyed or ordered collections, while GetByKey builds its own SELECT * query and keeps
' only the first row. Each method closes the reader it opened before returning, so callers only
' ever receive finished objects or collections.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Text

Namespace AEDB
Partial Public Class AEImport

    Partial Private Class iprvMemorizedTrans

        ''' <summary>
        ''' Looks up a single memorized transaction by MemNo and returns Nothing when no row
        ''' matches.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iMemNo As Integer) As iclsMemorizedTrans

            Dim objReader As OleDbDataReader
            Dim objRetMemorizedTrans As iclsMemorizedTrans
            Dim sbSQL As New StringBuilder(500)

            objRetMemorizedTrans = Nothing

            With sbSQL
                ' SELECT * is mapped by MapToObject through column position, so this depends on
                ' the table's physical column order matching the list in GetSelectString.
                .Append("SELECT * FROM Memorized_Trans")
                .Append(" WHERE ")
                ' Formats the number with glbCulture.AppNeutral rather than the current thread
                ' culture, so the SQL literal does not pick up culture-specific formatting.
                .Append("MemNo = " & iMemNo.ToString(glbCulture.AppNeutral))
            End With

            objReader = mobjImportDatahelper.GetDataReader(sbSQL.ToString)

            ' Only the first row is read; if several rows share a MemNo, the rest are ignored.
            If objReader.Read() Then
                objRetMemorizedTrans = MapToObject(objReader)
            End If
            ' The reader is closed here because callers receive the mapped object, not the reader.
            objReader.Close()

            Return objRetMemorizedTrans

        End Function

        ''' <summary>
        ''' Passing two empty strings makes GetSelectString add no WHERE or ORDER BY clause, so
        ''' every row is loaded.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable(String.Empty, String.Empty)
        End Function

        ''' <summary>
        ''' An empty or Nothing filter loads the whole table. The reader is closed after the last
        ''' row has been added, or when a row fails to load.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Dim objReader As OleDbDataReader
            Dim objMemorizedTrans As iclsMemorizedTrans
            Dim objHashTable As New Hashtable

            objReader = GetDataReader(sWhere, sOrderBy)

            Try
                Do While objReader.Read
                    objMemorizedTrans = MapToObject(objReader)
                    ' The key is column 0 (MemNo) as a string, for example "42", and it is read
                    ' without the null check MapToObject applies, so MemNo must be non-null. A
                    ' repeated MemNo makes Hashtable.Add throw, and the Finally block then still
                    ' closes the reader.
                    objHashTable.Add(objReader.GetInt32(0).ToString, objMemorizedTrans)
                Loop
            Finally
                objReader.Close()
            End Try

            Return objHashTable

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList(String.Empty, String.Empty)
        End Function

        ''' <summary>
        ''' Returns entities in the order the query yields them, which is the sOrderBy order when
        ''' one is given. Unlike the hashtable form, it builds no key, so duplicate keys are kept.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim objReader As OleDbDataReader
            Dim objMemorizedTrans As iclsMemorizedTrans
            Dim objArrayList As New ArrayList

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objMemorizedTrans = MapToObject(objReader)
                objArrayList.Add(objMemorizedTrans)
            Loop

            ' Close runs only after the loop ends normally.
            objReader.Close()

            Return objArrayList

        End Function

        ''' <summary>
        ''' Copies columns 0 to 14 by position into a new entity. A DBNull column is skipped, so
        ''' that property keeps whatever default the entity class gives it. Each typed getter must
        ''' match the provider's column type, because a data reader getter does not convert between
        ''' types.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsMemorizedTrans

            Dim objRetMemorizedTrans As New iclsMemorizedTrans

            With objRetMemorizedTrans
                If Not rdr.IsDBNull(0) Then
                    .MemNo = rdr.GetInt32(0)
                End If
                If Not rdr.IsDBNull(1) Then
                    .Name = rdr.GetString(1)
                End If
                If Not rdr.IsDBNull(2) Then
                    .Type = rdr.GetString(2)
                End If
                If Not rdr.IsDBNull(3) Then
                    ' Ordinal 3 is the [Date] column of the select list, stored in the DateFld
                    ' property.
                    .DateFld = rdr.GetDateTime(3)
                End If
                If Not rdr.IsDBNull(4) Then
                    .Number = rdr.GetString(4)
                End If
                If Not rdr.IsDBNull(5) Then
                    .AcctNo = rdr.GetInt32(5)
                End If
                If Not rdr.IsDBNull(6) Then
                    .Description = rdr.GetString(6)
                End If
                If Not rdr.IsDBNull(7) Then
                    ' Amount is read as Decimal, so a money column is carried over without
                    ' floating-point rounding.
                    .Amount = rdr.GetDecimal(7)
                End If
                If Not rdr.IsDBNull(8) Then
                    .CardNo = rdr.GetInt32(8)
                End If
                If Not rdr.IsDBNull(9) Then
                    .NameAddress = rdr.GetString(9)
                End If
                If Not rdr.IsDBNull(10) Then
                    .Source = rdr.GetString(10)
                End If
                If Not rdr.IsDBNull(11) Then
                    .PaymentMethod = rdr.GetString(11)
                End If
                If Not rdr.IsDBNull(12) Then
                    .PrintInvoice = rdr.GetString(12)
                End If
                If Not rdr.IsDBNull(13) Then
                    .QueueInvoice = rdr.GetString(13)
                End If
                If Not rdr.IsDBNull(14) Then
                    ' PSACardNo is the last column (ordinal 14); adding a column to the select
                    ' list means extending this mapping at the matching position.
                    .PSACardNo = rdr.GetInt32(14)
                End If
            End With

            Return objRetMemorizedTrans

        End Function

        ''' <summary>
        ''' Every list and hashtable query in this class goes through this method, so the column
        ''' order in GetSelectString is the one MapToObject sees.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Builds the same query as GetDataReader but loads it through the helper's GetDataset
        ''' instead of streaming it.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' With sWhere "AcctNo = 5" and sOrderBy "MemNo", the result is "SELECT MemNo, ... FROM
        ''' Memorized_Trans WHERE AcctNo = 5 ORDER BY MemNo". Both strings are inserted verbatim, so
        ''' they must already be valid SQL fragments without the keywords.
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sbSQL As New StringBuilder(500)
            With sbSQL
                .Append("SELECT ")
                ' Date and Number are bracketed so the engine reads them as column names rather
                ' than keywords or functions. The position of each name fixes the ordinal that
                ' MapToObject reads.
                .Append("MemNo, Name, Type, [Date], [Number], AcctNo, Description, Amount, CardNo, NameAddress, Source, PaymentMethod, PrintInvoice, QueueInvoice, PSACardNo ")
                .Append("FROM Memorized_Trans")
                ' VB's Len returns 0 for Nothing as well as for an empty string, so either value
                ' skips the clause.
                If Len(sWhere) > 0 Then
                    .Append(" WHERE " & sWhere)
                End If
                If Len(sOrderBy) > 0 Then
                    .Append(" ORDER BY " & sOrderBy)
                End If
            End With

            Return sbSQL.ToString

        End Function

    End Class

    ''' <summary>
    ''' Reads the OptMand_Inventory table, which has no key column in its select list, so it is
    ''' treated as a single settings-style row.
    ''' </summary>
    Private Class iprvOptMandInventory

        ''' <summary>
        ''' Takes no key: it queries the whole table and maps the first row, returning Nothing when
        ''' the table is empty.
        ''' </summary>
        Public Shared Function GetByKey() As iclsOptMandInventory

            Dim objReader As OleDbDataReader
            Dim objRetOptMandInventory As iclsOptMandInventory
            Dim sbSQL As New StringBuilder(500)

            objRetOptMandInventory = Nothing

            With sbSQL
                .Append("SELECT * FROM OptMand_Inventory")
            End With

            objReader = mobjImportDatahelper.GetDataReader(sbSQL.ToString)

            If objReader.Read() Then
                objRetOptMandInventory = MapToObject(objReader)
            End If
            objReader.Close()

            Return objRetOptMandInventory

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable(String.Empty, String.Empty)
        End Function

        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Dim objReader As OleDbDataReader
            Dim objOptMandInventory As iclsOptMandInventory
            Dim objHashTable As New Hashtable

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objOptMandInventory = MapToObject(objReader)
                ' Every row is stored under the constant key "0", so the table holds at most one
                ' entry. A second row makes Hashtable.Add throw an ArgumentException before the
                ' reader is closed.
                objHashTable.Add("0", objOptMandInventory)
            Loop

            objReader.Close()

            Return objHashTable

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList(String.Empty, String.Empty)
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim objReader As OleDbDataReader
            Dim objOptMandInventory As iclsOptMandInventory
            Dim objArrayList As New ArrayList

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objOptMandInventory = MapToObject(objReader)
                objArrayList.Add(objOptMandInventory)
            Loop

            objReader.Close()

            Return objArrayList

        End Function

        ''' <summary>
        ''' Maps columns 0 to 13 by position. The property CCAClass101MaxCost receives the column
        ''' CCAClass10_1MaxCost, whose name differs only by the underscore.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsOptMandInventory

            Dim objRetOptMandInventory As New iclsOptMandInventory

            With objRetOptMandInventory
                If Not rdr.IsDBNull(0) Then
                    .CCAClass101MaxCost = rdr.GetDecimal(0)
                End If
                If Not rdr.IsDBNull(1) Then
                    ' The rate is read as Double while the cost and inventory amounts are Decimal,
                    ' so the column types must match these getters exactly.
                    .CCAClass101MaxRate = rdr.GetDouble(1)
                End If
                If Not rdr.IsDBNull(2) Then
                    ' The optional inventory values run from the current year through five past
                    ' years at ordinals 2 to 7, and the mandatory values follow the same layout at
                    ' ordinals 8 to 13.
                    .OptionalInventoryCurYear = rdr.GetDecimal(2)
                End If
                If Not rdr.IsDBNull(3) Then
                    .OptionalInventoryPastYear1 = rdr.GetDecimal(3)
                End If
                If Not rdr.IsDBNull(4) Then
                    .OptionalInventoryPastYear2 = rdr.GetDecimal(4)
                End If
                If Not rdr.IsDBNull(5) Then
                    .OptionalInventoryPastYear3 = rdr.GetDecimal(5)
                End If
                If Not rdr.IsDBNull(6) Then
                    .OptionalInventoryPastYear4 = rdr.GetDecimal(6)
                End If
                If Not rdr.IsDBNull(7) Then
                    .OptionalInventoryPastYear5 = rdr.GetDecimal(7)
                End If
                If Not rdr.IsDBNull(8) Then
                    .MandatoryInventoryCurYear = rdr.GetDecimal(8)
                End If
                If Not rdr.IsDBNull(9) Then
                    .MandatoryInventoryPastYear1 = rdr.GetDecimal(9)
                End If
                If Not rdr.IsDBNull(10) Then
                    .MandatoryInventoryPastYear2 = rdr.GetDecimal(10)
                End If
                If Not rdr.IsDBNull(11) Then
                    .MandatoryInventoryPastYear3 = rdr.GetDecimal(11)
                End If
                If Not rdr.IsDBNull(12) Then
                    .MandatoryInventoryPastYear4 = rdr.GetDecimal(12)
                End If
                If Not rdr.IsDBNull(13) Then
                    .MandatoryInventoryPastYear5 = rdr.GetDecimal(13)
                End If
            End With

            Return objRetOptMandInventory

        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sbSQL As New StringBuilder(500)
            With sbSQL
                .Append("SELECT ")
                ' The column order here must stay aligned with the ordinals in MapToObject;
                ' reordering names here without changing the mapping would put values into the
                ' wrong properties or trip a type mismatch.
                .Append("CCAClass10_1MaxCost, CCAClass10_1MaxRate, OptionalInventoryCurYear, OptionalInventoryPastYear1, OptionalInventoryPastYear2, OptionalInventoryPastYear3, OptionalInventoryPastYear4, OptionalInventoryPastYear5, MandatoryInventoryCurYear, MandatoryInventoryPastYear1, MandatoryInventoryPastYear2, MandatoryInventoryPastYear3, MandatoryInventoryPastYear4, MandatoryInventoryPastYear5 ")
                .Append("FROM OptMand_Inventory")
                If Len(sWhere) > 0 Then
                    .Append(" WHERE " & sWhere)
                End If
                If Len(sOrderBy) > 0 Then
                    .Append(" ORDER BY " & sOrderBy)
                End If
            End With

            Return sbSQL.ToString

        End Function

    End Class

    Private Class iprvPastYears

        ''' <summary>
        ''' The key has three parts (account, year, month), and all of them must match for a row to
        ''' be returned; with no match the result is Nothing.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iAcctNo As Integer, ByVal iYear As Integer, ByVal iMonth As Integer) As iclsPastYears

            Dim objReader As OleDbDataReader
            Dim objRetPastYears As iclsPastYears
            Dim sbSQL As New StringBuilder(500)

            objRetPastYears = Nothing

            With sbSQL
                .Append("SELECT * FROM Past_Years")
                .Append(" WHERE ")
                .Append("AcctNo = " & iAcctNo.ToString(glbCulture.AppNeutral) & " AND ")
                ' Year and Month are bracketed because they are also names of SQL date functions.
                .Append("[Year] = " & iYear.ToString(glbCulture.AppNeutral) & " AND ")
                .Append("[Month] = " & iMonth.ToString(glbCulture.AppNeutral))
            End With

            objReader = mobjImportDatahelper.GetDataReader(sbSQL.ToString)

            If objReader.Read() Then
                objRetPastYears = MapToObject(objReader)
            End If
            objReader.Close()

            Return objRetPastYears

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable(String.Empty, String.Empty)
        End Function

        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Dim objReader As OleDbDataReader
            Dim objPastYears As iclsPastYears
            Dim objHashTable As New Hashtable

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objPastYears = MapToObject(objReader)
                ' The key joins AcctNo, Year and Month (ordinals 0, 1 and 5) with commas, for
                ' example account 1200, year 7 and month 3 give "1200,7,3". These columns are read
                ' without null checks, so they must be non-null, and a repeated combination makes
                ' Add throw.
                objHashTable.Add(objReader.GetInt32(0).ToString & "," & objReader.GetInt16(1).ToString & "," & objReader.GetInt16(5).ToString, objPastYears)
            Loop

            objReader.Close()

            Return objHashTable

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList(String.Empty, String.Empty)
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim objReader As OleDbDataReader
            Dim objPastYears As iclsPastYears
            Dim objArrayList As New ArrayList

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objPastYears = MapToObject(objReader)
                objArrayList.Add(objPastYears)
            Loop

            objReader.Close()

            Return objArrayList

        End Function

        ''' <summary>
        ''' Maps the six columns of GetSelectString by position. Month is at ordinal 5, after the
        ''' value columns, even though it belongs to the key.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsPastYears

            Dim objRetPastYears As New iclsPastYears

            With objRetPastYears
                If Not rdr.IsDBNull(0) Then
                    .AcctNo = rdr.GetInt32(0)
                End If
                If Not rdr.IsDBNull(1) Then
                    ' Year is read as a 16-bit integer, so the column must be a short integer type
                    ' for GetInt16 to succeed.
                    .Year = rdr.GetInt16(1)
                End If
                If Not rdr.IsDBNull(2) Then
                    .CashBalance = rdr.GetDecimal(2)
                End If
                If Not rdr.IsDBNull(3) Then
                    .AccrualBalance = rdr.GetDecimal(3)
                End If
                If Not rdr.IsDBNull(4) Then
                    ' Quantity is a Double, unlike the Decimal balances beside it.
                    .Quantity = rdr.GetDouble(4)
                End If
                If Not rdr.IsDBNull(5) Then
                    .Month = rdr.GetInt16(5)
                End If
            End With

            Return objRetPastYears

        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sbSQL As New StringBuilder(500)
            With sbSQL
                .Append("SELECT ")
                ' This order (AcctNo, Year, values, then Month) gives ordinals 0, 1 and 5 to the
                ' key columns that GetHashTable reads.
                .Append("AcctNo, [Year], CashBalance, AccrualBalance, Quantity, [Month] ")
                .Append("FROM Past_Years")
                If Len(sWhere) > 0 Then
                    .Append(" WHERE " & sWhere)
                End If
                If Len(sOrderBy) > 0 Then
                    .Append(" ORDER BY " & sOrderBy)
                End If
            End With

            Return sbSQL.ToString

        End Function

    End Class

    Private Class iprvPastYearsBalance

        ''' <summary>
        ''' Matches on both AcctNo and Year and returns the first matching balance row, or Nothing
        ''' when none matches.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iAcctNo As Integer, ByVal iYear As Integer) As iclsPastYearsBalance

            Dim objReader As OleDbDataReader
            Dim objRetPastYearsBalance As iclsPastYearsBalance
            Dim sbSQL As New StringBuilder(500)

            objRetPastYearsBalance = Nothing

            With sbSQL
                .Append("SELECT * FROM Past_Years_Balance")
                .Append(" WHERE ")
                .Append("AcctNo = " & iAcctNo.ToString(glbCulture.AppNeutral) & " AND ")
                .Append("[Year] = " & iYear.ToString(glbCulture.AppNeutral))
            End With

            objReader = mobjImportDatahelper.GetDataReader(sbSQL.ToString)

            If objReader.Read() Then
                objRetPastYearsBalance = MapToObject(objReader)
            End If
            objReader.Close()

            Return objRetPastYearsBalance

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable(String.Empty, String.Empty)
        End Function

        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Dim objReader As OleDbDataReader
            Dim objPastYearsBalance As iclsPastYearsBalance
            Dim objHashTable As New Hashtable

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objPastYearsBalance = MapToObject(objReader)
                ' The key is "AcctNo,Year"; for example account 300 and year 4 give "300,4". A
                ' repeated pair makes Add throw.
                objHashTable.Add(objReader.GetInt32(0).ToString & "," & objReader.GetInt16(1).ToString, objPastYearsBalance)
            Loop

            objReader.Close()

            Return objHashTable

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList(String.Empty, String.Empty)
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim objReader As OleDbDataReader
            Dim objPastYearsBalance As iclsPastYearsBalance
            Dim objArrayList As New ArrayList

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objPastYearsBalance = MapToObject(objReader)
                objArrayList.Add(objPastYearsBalance)
            Loop

            objReader.Close()

            Return objArrayList

        End Function

        ''' <summary>
        ''' Copies four columns by position; a null Balance or FairMarketValue leaves that property
        ''' at the entity's default.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsPastYearsBalance

            Dim objRetPastYearsBalance As New iclsPastYearsBalance

            With objRetPastYearsBalance
                If Not rdr.IsDBNull(0) Then
                    .AcctNo = rdr.GetInt32(0)
                End If
                If Not rdr.IsDBNull(1) Then
                    .Year = rdr.GetInt16(1)
                End If
                If Not rdr.IsDBNull(2) Then
                    .Balance = rdr.GetDecimal(2)
                End If
                If Not rdr.IsDBNull(3) Then
                    .FairMarketValue = rdr.GetDecimal(3)
                End If
            End With

            Return objRetPastYearsBalance

        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sbSQL As New StringBuilder(500)
            With sbSQL
                .Append("SELECT ")
                ' The order must match MapToObject and the key ordinals 0 and 1 used by
                ' GetHashTable.
                .Append("AcctNo, [Year], Balance, FairMarketValue ")
                .Append("FROM Past_Years_Balance")
                If Len(sWhere) > 0 Then
                    .Append(" WHERE " & sWhere)
                End If
                If Len(sOrderBy) > 0 Then
                    .Append(" ORDER BY " & sOrderBy)
                End If
            End With

            Return sbSQL.ToString

        End Function

    End Class

    Private Class iprvPayrollInfo

        ''' <summary>
        ''' Looks up payroll settings by PayrollInfoID and returns Nothing when no row has that ID.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iPayrollInfoID As Integer) As iclsPayrollInfo

            Dim objReader As OleDbDataReader
            Dim objRetPayrollInfo As iclsPayrollInfo
            Dim sbSQL As New StringBuilder(500)

            objRetPayrollInfo = Nothing

            With sbSQL
                .Append("SELECT * FROM Payroll_Info")
                .Append(" WHERE ")
                .Append("PayrollInfoID = " & iPayrollInfoID.ToString(glbCulture.AppNeutral))
            End With

            objReader = mobjImportDatahelper.GetDataReader(sbSQL.ToString)

            If objReader.Read() Then
                objRetPayrollInfo = MapToObject(objReader)
            End If
            objReader.Close()

            Return objRetPayrollInfo

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable(String.Empty, String.Empty)
        End Function

        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Dim objReader As OleDbDataReader
            Dim objPayrollInfo As iclsPayrollInfo
            Dim objHashTable As New Hashtable

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objPayrollInfo = MapToObject(objReader)
                ' The key comes from column 0, which in this select list is PayrollBankAcctNo, not
                ' PayrollInfoID (ordinal 17). Rows that share a bank account number therefore make
                ' Add throw.
                objHashTable.Add(objReader.GetInt32(0).ToString, objPayrollInfo)
            Loop

            objReader.Close()

            Return objHashTable

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList(String.Empty, String.Empty)
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim objReader As OleDbDataReader
            Dim objPayrollInfo As iclsPayrollInfo
            Dim objArrayList As New ArrayList

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objPayrollInfo = MapToObject(objReader)
                objArrayList.Add(objPayrollInfo)
            Loop

            objReader.Close()

            Return objArrayList

        End Function

        ''' <summary>
        ''' Maps 22 columns by position; the order below follows GetSelectString exactly, with each
        ''' getter matching its column's provider type.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsPayrollInfo

            Dim objRetPayrollInfo As New iclsPayrollInfo

            With objRetPayrollInfo
                If Not rdr.IsDBNull(0) Then
                    .PayrollBankAcctNo = rdr.GetInt32(0)
                End If
                If Not rdr.IsDBNull(1) Then
                    .AdvancesAcctNo = rdr.GetInt32(1)
                End If
                If Not rdr.IsDBNull(2) Then
                    .VacationLiabAcctNo = rdr.GetInt32(2)
                End If
                If Not rdr.IsDBNull(3) Then
                    ' The three vacation tiers are stored as pairs: a Double rate followed by an
                    ' Int16 start value at the next ordinal (3/4, 5/6, 7/8).
                    .VacationRate1 = rdr.GetDouble(3)
                End If
                If Not rdr.IsDBNull(4) Then
                    .VacationStart1 = rdr.GetInt16(4)
                End If
                If Not rdr.IsDBNull(5) Then
                    .VacationRate2 = rdr.GetDouble(5)
                End If
                If Not rdr.IsDBNull(6) Then
                    .VacationStart2 = rdr.GetInt16(6)
                End If
                If Not rdr.IsDBNull(7) Then
                    .VacationRate3 = rdr.GetDouble(7)
                End If
                If Not rdr.IsDBNull(8) Then
                    .VacationStart3 = rdr.GetInt16(8)
                End If
                If Not rdr.IsDBNull(9) Then
                    .PrefPayCycle = rdr.GetInt32(9)
                End If
                If Not rdr.IsDBNull(10) Then
                    .RemitCardNo = rdr.GetInt32(10)
                End If
                If Not rdr.IsDBNull(11) Then
                    ' RemitPeriodLength is read as Int16 while WCBRemitPeriodLength at ordinal 21
                    ' is read as Int32, so the two columns have different storage types.
                    .RemitPeriodLength = rdr.GetInt16(11)
                End If
                If Not rdr.IsDBNull(12) Then
                    .ShowPayPeriodOnCheque = rdr.GetString(12)
                End If
                If Not rdr.IsDBNull(13) Then
                    .VacationDisplayType = rdr.GetString(13)
                End If
                If Not rdr.IsDBNull(14) Then
                    .HSFAcctNo = rdr.GetInt32(14)
                End If
                If Not rdr.IsDBNull(15) Then
                    .IndexComplete = rdr.GetString(15)
                End If
                If Not rdr.IsDBNull(16) Then
                    .ShowEmployeeNumberOnCheque = rdr.GetString(16)
                End If
                If Not rdr.IsDBNull(17) Then
                    ' PayrollInfoID sits near the end of the list at ordinal 17, which is why it
                    ' is not the hashtable key.
                    .PayrollInfoID = rdr.GetInt32(17)
                End If
                If Not rdr.IsDBNull(18) Then
                    .QuebecRemitCardNo = rdr.GetInt32(18)
                End If
                If Not rdr.IsDBNull(19) Then
                    .WCBRemitCardNo = rdr.GetInt32(19)
                End If
                If Not rdr.IsDBNull(20) Then
                    .WCBAcctNo = rdr.GetInt32(20)
                End If
                If Not rdr.IsDBNull(21) Then
                    .WCBRemitPeriodLength = rdr.GetInt32(21)
                End If
            End With

            Return objRetPayrollInfo

        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sbSQL As New StringBuilder(500)
            With sbSQL
                .Append("SELECT ")
                ' The column order is significant: MapToObject relies on these positions, and
                ' GetHashTable takes its key from the first name.
                .Append("PayrollBankAcctNo, AdvancesAcctNo, VacationLiabAcctNo, VacationRate1, VacationStart1, VacationRate2, VacationStart2, VacationRate3, VacationStart3, PrefPayCycle, RemitCardNo, RemitPeriodLength, ShowPayPeriodOnCheque, VacationDisplayType, HSFAcctNo, IndexComplete, ShowEmployeeNumberOnCheque, PayrollInfoID, QuebecRemitCardNo, WCBRemitCardNo, WCBAcctNo, WCBRemitPeriodLength ")
                .Append("FROM Payroll_Info")
                If Len(sWhere) > 0 Then
                    .Append(" WHERE " & sWhere)
                End If
                If Len(sOrderBy) > 0 Then
                    .Append(" ORDER BY " & sOrderBy)
                End If
            End With

            Return sbSQL.ToString

        End Function

        ''' <summary>
        ''' Treats Payroll_Info as a one-record table: it loads every row with no filter or order
        ''' and returns the first one, or Nothing when the table is empty. With several rows, which
        ''' one comes first depends on the engine.
        ''' </summary>
        Public Shared Function GetRecord() As iclsPayrollInfo

            Dim objPayrollInfo As iclsPayrollInfo
            Dim objArrayList As ArrayList

            objArrayList = GetArrayListAll()

            If objArrayList.Count > 0 Then
                ' ArrayList items are typed Object; Option Strict Off allows this implicit
                ' narrowing to iclsPayrollInfo, and it would throw if the item were of another
                ' type.
                objPayrollInfo = objArrayList(0)
                Return objPayrollInfo
            End If

            Return Nothing

        End Function

    End Class

    Private Class iprvPayTypes

        ''' <summary>
        ''' Looks up a pay type by PayTypeNo and returns Nothing when none exists.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iPayTypeNo As Integer) As iclsPayTypes

            Dim objReader As OleDbDataReader
            Dim objRetPayTypes As iclsPayTypes
            Dim sbSQL As New StringBuilder(500)

            objRetPayTypes = Nothing

            With sbSQL
                .Append("SELECT * FROM PayTypes")
                .Append(" WHERE ")
                .Append("PayTypeNo = " & iPayTypeNo.ToString(glbCulture.AppNeutral))
            End With

            objReader = mobjImportDatahelper.GetDataReader(sbSQL.ToString)

            If objReader.Read() Then
                objRetPayTypes = MapToObject(objReader)
            End If
            objReader.Close()

            Return objRetPayTypes

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable(String.Empty, String.Empty)
        End Function

        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Dim objReader As OleDbDataReader
            Dim objPayTypes As iclsPayTypes
            Dim objHashTable As New Hashtable

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objPayTypes = MapToObject(objReader)
                ' Keyed by PayTypeNo (column 0) as a string; a null or repeated value stops the
                ' load with an exception.
                objHashTable.Add(objReader.GetInt32(0).ToString, objPayTypes)
            Loop

            objReader.Close()

            Return objHashTable

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList(String.Empty, String.Empty)
        End Function

        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim objReader As OleDbDataReader
            Dim objPayTypes As iclsPayTypes
            Dim objArrayList As New ArrayList

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objPayTypes = MapToObject(objReader)
                objArrayList.Add(objPayTypes)
            Loop

            objReader.Close()

            Return objArrayList

        End Function

        ''' <summary>
        ''' Maps eight columns by position into a new pay type, leaving the property default for any
        ''' null column.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsPayTypes

            Dim objRetPayTypes As New iclsPayTypes

            With objRetPayTypes
                If Not rdr.IsDBNull(0) Then
                    .PayTypeNo = rdr.GetInt32(0)
                End If
                If Not rdr.IsDBNull(1) Then
                    .Name = rdr.GetString(1)
                End If
                If Not rdr.IsDBNull(2) Then
                    .ExpenseAcctNo = rdr.GetInt32(2)
                End If
                If Not rdr.IsDBNull(3) Then
                    ' The T4 and RL1 box numbers are read as strings, so values such as codes with
                    ' leading zeros are kept as stored.
                    .T4BoxNo = rdr.GetString(3)
                End If
                If Not rdr.IsDBNull(4) Then
                    .RL1BoxNo = rdr.GetString(4)
                End If
                If Not rdr.IsDBNull(5) Then
                    ' HSF and Vacationable are read as strings, while WCB at ordinal 7 is read
                    ' with GetBoolean, so that column must be a true boolean (yes/no) type.
                    .HSF = rdr.GetString(5)
                End If
                If Not rdr.IsDBNull(6) Then
                    .Vacationable = rdr.GetString(6)
                End If
                If Not rdr.IsDBNull(7) Then
                    .WCB = rdr.GetBoolean(7)
                End If
            End With

            Return objRetPayTypes

        End Function

        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String

            Dim sbSQL As New StringBuilder(500)
            With sbSQL
                .Append("SELECT ")
                ' Column order must stay in step with MapToObject and with GetHashTable's use of
                ' ordinal 0 as the key.
                .Append("PayTypeNo, Name, ExpenseAcctNo, T4BoxNo, RL1BoxNo, HSF, Vacationable, WCB ")
                .Append("FROM PayTypes")
                If Len(sWhere) > 0 Then
                    .Append(" WHERE " & sWhere)
                End If
                If Len(sOrderBy) > 0 Then
                    .Append(" ORDER BY " & sOrderBy)
                End If
            End With

            Return sbSQL.ToString

        End Function

    End Class

    Partial Private Class iprvPersonalTaxData

        ''' <summary>
        ''' Like the inventory reader, this takes no key: it reads the whole Personal_Tax_Data table
        ''' and maps only the first row, or returns Nothing when the table is empty.
        ''' </summary>
        Public Shared Function GetByKey() As iclsPersonalTaxData

            Dim objReader As OleDbDataReader
            Dim objRetPersonalTaxData As iclsPersonalTaxData
            Dim sbSQL As New StringBuilder(500)

            objRetPersonalTaxData = Nothing

            With sbSQL
                .Append("SELECT * FROM Personal_Tax_Data")
            End With

            objReader = mobjImportDatahelper.GetDataReader(sbSQL.ToString)

            If objReader.Read() Then
                objRetPersonalTaxData = MapToObject(objReader)
            End If
            objReader.Close()

            Return objRetPersonalTaxData

        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable(String.Empty, String.Empty)
        End Function

        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable

            Dim objReader As OleDbDataReader
            Dim objPersonalTaxData As iclsPersonalTaxData
            Dim objHashTable As New Hashtable

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objPersonalTaxData = MapToObject(objReader)
                ' Every row goes under the constant key "0", so at most one row can be loaded; a
                ' second row makes Add throw before the reader is closed.
                objHashTable.Add("0", objPersonalTaxData)
            Loop

            objReader.Close()

            Return objHashTable

        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList(String.Empty, String.Empty)
        End Function

        ''' <summary>
        ''' Walks the reader from GetDataReader and maps each row with MapToObject, keeping every
        ''' row in query order.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList

            Dim objReader As OleDbDataReader
            Dim objPersonalTaxData As iclsPersonalTaxData
            Dim objArrayList As New ArrayList

            objReader = GetDataReader(sWhere, sOrderBy)

            Do While objReader.Read
                objPersonalTaxData = MapToObject(objReader)
                objArrayList.Add(objPersonalTaxData)
            Loop

            objReader.Close()

            Return objArrayList

        End Function

    End Class

End Class


End Namespace
