Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Text

Namespace AEDB
Partial Public Class AEImport
#Region "Private Classes"
    ''' <summary>
    ''' Loads Transactions_Commodities rows into iclsTransactionsCommodities. The other private
    ''' classes here follow the same pattern for their own tables.
    ''' </summary>
    Private Class iprvTransactionsCommodities
        ''' <summary>
        ''' Returns Nothing when no row has this RowId.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iRowId As Integer) As iclsTransactionsCommodities
            ' GetByKey builds its own query instead of calling GetSelectString. Only the first row
            ' is mapped, so even if several rows share a RowId the caller gets one object.
            Dim sSQL As StringBuilder
            Dim rdr As OleDbDataReader
            Dim objValue As iclsTransactionsCommodities

            sSQL = New StringBuilder(500)
            ' objValue starts as Nothing so that, when Read finds no row, the If below is skipped
            ' and Nothing is returned.
            objValue = Nothing

            ' SELECT * returns columns in table order, not in the order written in
            ' GetSelectString. MapToObject maps correctly here only while the two orders agree.
            sSQL.Append("SELECT * FROM Transactions_Commodities")
            sSQL.Append(" WHERE ")
            ' The key is written straight into the SQL text, formatted through
            ' glbCulture.AppNeutral rather than the current culture; for example, 42 yields
            ' "SELECT * FROM Transactions_Commodities WHERE RowId = 42".
            sSQL.Append("RowId = " & iRowId.ToString(glbCulture.AppNeutral))

            ' The reader comes from the shared mobjImportDatahelper. At most one Read is made
            ' before it is closed below.
            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                objValue = MapToObject(rdr)
            End If
            ' Closing before Return frees the reader in both the found and the not-found case.
            rdr.Close()

            Return objValue

        End Function
        ''' <summary>
        ''' Empty strings make GetSelectString leave out both WHERE and ORDER BY, so every row of
        ''' the table is loaded.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' Callers look objects up by the RowId text, such as "17", not by an Integer. Hashtable
        ''' does not keep insertion order, so sOrderBy does not decide the order callers see when
        ''' they enumerate the result.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim objHash As Hashtable
            Dim objValue As iclsTransactionsCommodities

            ' This reader uses the explicit column list from GetSelectString, so here
            ' MapToObject's ordinals do not depend on the table's physical order.
            rdr = GetDataReader(sWhere, sOrderBy)

            ' When the query returns no rows the loop never runs, and an empty Hashtable is
            ' returned rather than Nothing.
            objHash = New Hashtable
            Do While rdr.Read
                objValue = MapToObject(rdr)
                ' The key is the text form of RowId (ordinal 0). Hashtable.Add throws
                ' ArgumentException on a repeated key, so a duplicate RowId stops the whole load.
                objHash.Add(rdr.GetInt32(0).ToString, objValue)
            Loop
            rdr.Close()

            Return objHash
        End Function
        ''' <summary>
        ''' There is no filter and no sort, so the list holds rows in whatever order the provider
        ''' returns them.
        ''' </summary>
        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Rows are kept in reader order. Unlike GetHashTable, a repeated RowId does not throw
        ''' here. Both rows are simply added, and an empty result gives an empty list.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim arl As ArrayList
            Dim objValue As iclsTransactionsCommodities

            rdr = GetDataReader(sWhere, sOrderBy)

            arl = New ArrayList
            Do While rdr.Read
                objValue = MapToObject(rdr)
                ' Each row gets its own new object from MapToObject, so no two list entries are
                ' the same instance.
                arl.Add(objValue)
            Loop
            rdr.Close()

            Return arl
        End Function
        ''' <summary>
        ''' MapToObject reads by ordinal, so ordinals 0 to 6 must stay in the same order as the
        ''' column list in GetSelectString. GetByKey uses SELECT *, so it also depends on the
        ''' table's own column order. A NULL column leaves its property at the default of
        ''' iclsTransactionsCommodities. The typed getters throw InvalidCastException if the
        ''' provider returns another type, so Amount must arrive as Decimal, Quantity as Double and
        ''' the rest as Int32.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsTransactionsCommodities
            Dim objValue As iclsTransactionsCommodities

            ' A fresh object for each row means a NULL column keeps the class default. It does not
            ' carry over a value from an earlier row.
            objValue = New iclsTransactionsCommodities

            ' Each IsDBNull test guards its typed getter. Calling GetInt32 on a NULL column throws
            ' instead of returning 0.
            If Not rdr.IsDBNull(0) Then
                objValue.RowId = rdr.GetInt32(0)
            End If
            If Not rdr.IsDBNull(1) Then
                objValue.TransactionDetailNo = rdr.GetInt32(1)
            End If
            If Not rdr.IsDBNull(2) Then
                objValue.CommodityId = rdr.GetInt32(2)
            End If
            If Not rdr.IsDBNull(3) Then
                ' Amount is read as Decimal, which holds base-ten fractions exactly. For example,
                ' 0.10 plus 0.20 gives exactly 0.30.
                objValue.Amount = rdr.GetDecimal(3)
            End If
            If Not rdr.IsDBNull(4) Then
                ' Quantity is a Double, so values such as 0.1 are held only approximately in
                ' binary.
                objValue.Quantity = rdr.GetDouble(4)
            End If
            If Not rdr.IsDBNull(5) Then
                objValue.CropYear = rdr.GetInt32(5)
            End If
            If Not rdr.IsDBNull(6) Then
                objValue.AcctNo = rdr.GetInt32(6)
            End If

            Return objValue

        End Function
        ''' <summary>
        ''' GetDataReader is the single path from a WHERE and ORDER BY pair to an open reader for
        ''' the list and hashtable loaders. The caller must close the reader it gets back.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Dim sSQL As String

            sSQL = GetSelectString(sWhere, sOrderBy)
            Return mobjImportDatahelper.GetDataReader(sSQL)
        End Function
        ''' <summary>
        ''' GetDataSet builds the same query text as GetDataReader but asks the helper for a
        ''' DataSet, so its columns follow GetSelectString's order and names.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Dim sSQL As String

            sSQL = GetSelectString(sWhere, sOrderBy)
            Return mobjImportDatahelper.GetDataset(sSQL)
        End Function
        ''' <summary>
        ''' Worked example: sWhere "CommodityId = 5" with sOrderBy "RowId" gives "SELECT RowId,
        ''' TransactionDetailNo, CommodityId, Amount, Quantity, CropYear, AcctNo FROM
        ''' Transactions_Commodities WHERE CommodityId = 5 ORDER BY RowId".
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder

            sSQL = New StringBuilder(500)
            sSQL.Append("SELECT ")
            ' The trailing space keeps AcctNo apart from the FROM appended next.
            sSQL.Append("RowId, TransactionDetailNo, CommodityId, Amount, Quantity, CropYear, AcctNo ")
            sSQL.Append("FROM Transactions_Commodities")
            ' Len returns 0 for both Nothing and an empty string, so either one leaves out the
            ' clause. sWhere and sOrderBy are appended verbatim, so callers must pass valid SQL
            ' with any literals already quoted.
            If Len(sWhere) > 0 Then
                ' The leading space keeps WHERE apart from the table name. The ORDER BY append
                ' below relies on the same spacing.
                sSQL.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString

        End Function

    End Class
    ''' <summary>
    ''' Loads Transactions_Details rows. It also holds the queries that find bank and payment lines
    ''' and the updates that change their account, amount or column.
    ''' </summary>
    Private Class iprvTransactionsDetails
        ''' <summary>
        ''' Returns Nothing when no detail line has this number.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iTransactionDetailNo As Integer) As iclsTransactionsDetails
            ' Like the commodity lookup, this reads SELECT * and maps only the first row found.
            ' MapToObject's 32 ordinals therefore also depend on Transactions_Details keeping the
            ' same column order as GetSelectString.
            Dim sSQL As StringBuilder
            Dim rdr As OleDbDataReader
            Dim objValue As iclsTransactionsDetails

            sSQL = New StringBuilder(500)
            objValue = Nothing

            sSQL.Append("SELECT * FROM Transactions_Details")
            sSQL.Append(" WHERE ")
            ' For example, 1005 gives "WHERE TransactionDetailNo = 1005".
            sSQL.Append("TransactionDetailNo = " & iTransactionDetailNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                objValue = MapToObject(rdr)
            End If
            rdr.Close()

            Return objValue

        End Function
        ''' <summary>
        ''' Only the first matching row is mapped. With no ORDER BY, which row comes first among
        ''' several matches is not defined by the query. Returns Nothing when no row matches.
        ''' </summary>
        Public Shared Function GetObjectWhere(ByVal sWhere As String) As iclsTransactionsDetails
            Dim rdr As OleDbDataReader
            Dim objValue As iclsTransactionsDetails

            ' String.Empty for sOrderBy makes GetSelectString leave out ORDER BY. An empty sWhere
            ' would also leave out WHERE, so the first row of the whole table would come back.
            rdr = GetDataReader(sWhere, String.Empty)
            objValue = Nothing
            If rdr.Read Then
                objValue = MapToObject(rdr)
            End If
            ' Only one Read is made, so any further matching rows are left unread when the reader
            ' closes.
            rdr.Close()

            Return objValue
        End Function
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' The loop runs the same way as the commodity version, but the key comes from a different
        ''' ordinal.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim objHash As Hashtable
            Dim objValue As iclsTransactionsDetails

            rdr = GetDataReader(sWhere, sOrderBy)

            objHash = New Hashtable
            Do While rdr.Read
                objValue = MapToObject(rdr)
                ' The key is TransactionDetailNo (ordinal 1), not TransactionNo (ordinal 0).
                ' Several lines of one transaction can therefore all be stored, while a repeated
                ' TransactionDetailNo makes Hashtable.Add throw ArgumentException.
                objHash.Add(rdr.GetInt32(1).ToString, objValue)
            Loop
            rdr.Close()

            Return objHash
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            ' Sorting by transaction, then detail number, keeps the lines of one transaction
            ' together and in order.
            Return GetArrayList("", "[TransactionNo],[TransactionDetailNo]")
        End Function
        ''' <summary>
        ''' GetArrayListAll, GetArrayListByType and the two reversed-payment queries all come
        ''' through here. They differ only in the WHERE and ORDER BY text they pass.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim arl As ArrayList
            Dim objValue As iclsTransactionsDetails

            rdr = GetDataReader(sWhere, sOrderBy)

            arl = New ArrayList
            ' A match-less query leaves the list empty rather than returning Nothing.
            Do While rdr.Read
                objValue = MapToObject(rdr)
                arl.Add(objValue)
            Loop
            rdr.Close()

            Return arl
        End Function
        ''' <summary>
        ''' Ordinals 0 to 31 mirror the column list in GetSelectString; change both together.
        ''' GetInt16 is used for GSTReturnNo, PSTReturnNo and InventoryGradeId, so those columns
        ''' must come back as Short. RowID is read as text here, while the commodity table reads
        ''' RowId as Int32.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsTransactionsDetails
            Dim objValue As iclsTransactionsDetails

            ' A new object for each row keeps NULL columns at the class default instead of at an
            ' earlier row's values.
            objValue = New iclsTransactionsDetails

            If Not rdr.IsDBNull(0) Then
                ' Ordinals 0 and 1 carry the transaction and line numbers. The hashtable key and
                ' GetByKey's filter come from ordinal 1.
                objValue.TransactionNo = rdr.GetInt32(0)
            End If
            If Not rdr.IsDBNull(1) Then
                objValue.TransactionDetailNo = rdr.GetInt32(1)
            End If
            If Not rdr.IsDBNull(2) Then
                objValue.Type = rdr.GetString(2)
            End If
            If Not rdr.IsDBNull(3) Then
                objValue.OpenBal = rdr.GetString(3)
            End If
            If Not rdr.IsDBNull(4) Then
                objValue.Description = rdr.GetString(4)
            End If
            If Not rdr.IsDBNull(5) Then
                objValue.AcctNo = rdr.GetInt32(5)
            End If
            If Not rdr.IsDBNull(6) Then
                ' Column is the field that GetTransactionDetailSum filters on and
                ' UpdateAmountAndColumn rewrites.
                objValue.Column = rdr.GetString(6)
            End If
            If Not rdr.IsDBNull(7) Then
                ' Money fields here (Amount, GSTAmount, PSTAmount and the Screen amounts) are all
                ' read with GetDecimal, so each must come back from the provider as Decimal.
                objValue.Amount = rdr.GetDecimal(7)
            End If
            If Not rdr.IsDBNull(8) Then
                objValue.Quantity = rdr.GetDouble(8)
            End If
            If Not rdr.IsDBNull(9) Then
                objValue.QuantityLabel = rdr.GetString(9)
            End If
            If Not rdr.IsDBNull(10) Then
                objValue.GSTUsed = rdr.GetString(10)
            End If
            If Not rdr.IsDBNull(11) Then
                objValue.GSTReturnNo = rdr.GetInt16(11)
            End If
            If Not rdr.IsDBNull(12) Then
                objValue.GSTAmount = rdr.GetDecimal(12)
            End If
            If Not rdr.IsDBNull(13) Then
                objValue.AssetNo = rdr.GetInt32(13)
            End If
            If Not rdr.IsDBNull(14) Then
                objValue.RefTransNo = rdr.GetInt32(14)
            End If
            If Not rdr.IsDBNull(15) Then
                objValue.ItemCleared = rdr.GetString(15)
            End If
            If Not rdr.IsDBNull(16) Then
                ' RevTransDetailNo is the field the bank-line and reversed-payment queries below
                ' test against 0.
                objValue.RevTransDetailNo = rdr.GetInt32(16)
            End If
            If Not rdr.IsDBNull(17) Then
                objValue.PSTAmount = rdr.GetDecimal(17)
            End If
            If Not rdr.IsDBNull(18) Then
                objValue.PSTReturnNo = rdr.GetInt16(18)
            End If
            If Not rdr.IsDBNull(19) Then
                objValue.InventoryGradeId = rdr.GetInt16(19)
            End If
            If Not rdr.IsDBNull(20) Then
                objValue.InventoryTransactionType = rdr.GetString(20)
            End If
            If Not rdr.IsDBNull(21) Then
                objValue.PSTUsed = rdr.GetString(21)
            End If
            If Not rdr.IsDBNull(22) Then
                objValue.RowID = rdr.GetString(22)
            End If
            If Not rdr.IsDBNull(23) Then
                objValue.DetailNo = rdr.GetInt32(23)
            End If
            If Not rdr.IsDBNull(24) Then
                objValue.DetailGroup = rdr.GetInt32(24)
            End If
            If Not rdr.IsDBNull(25) Then
                objValue.DetailType = rdr.GetString(25)
            End If
            If Not rdr.IsDBNull(26) Then
                objValue.ScreenAmount = rdr.GetDecimal(26)
            End If
            If Not rdr.IsDBNull(27) Then
                objValue.ScreenTaxCode = rdr.GetString(27)
            End If
            If Not rdr.IsDBNull(28) Then
                objValue.ScreenGSTAmount = rdr.GetDecimal(28)
            End If
            If Not rdr.IsDBNull(29) Then
                objValue.ScreenPSTAmount = rdr.GetDecimal(29)
            End If
            If Not rdr.IsDBNull(30) Then
                objValue.ScreenPSTUsed = rdr.GetString(30)
            End If
            If Not rdr.IsDBNull(31) Then
                objValue.ScreenPSTChecked = rdr.GetString(31)
            End If

            Return objValue

        End Function
        ''' <summary>
        ''' This returns an open reader built from GetSelectString. The loaders that call it close
        ''' it after their loop.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Dim sSQL As String

            sSQL = GetSelectString(sWhere, sOrderBy)
            Return mobjImportDatahelper.GetDataReader(sSQL)
        End Function
        ''' <summary>
        ''' It uses the same query text as GetDataReader, but the result comes back from the helper
        ''' as a DataSet.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Dim sSQL As String

            sSQL = GetSelectString(sWhere, sOrderBy)
            Return mobjImportDatahelper.GetDataset(sSQL)
        End Function
        ''' <summary>
        ''' Worked example: sWhere "Type = 'B'" with sOrderBy "TransactionDetailNo" gives "SELECT
        ''' TransactionNo, ... ScreenPSTChecked FROM Transactions_Details WHERE Type = 'B' ORDER BY
        ''' TransactionDetailNo".
        ''' </summary>
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder

            sSQL = New StringBuilder(500)
            sSQL.Append("SELECT ")
            ' [Column] is bracketed so the field name is not parsed as an SQL keyword. This list's
            ' order is what MapToObject's ordinals 0 to 31 depend on.
            sSQL.Append("TransactionNo, TransactionDetailNo, Type, OpenBal, Description, AcctNo, [Column], Amount, Quantity, QuantityLabel, GSTUsed, GSTReturnNo, GSTAmount, AssetNo, RefTransNo, ItemCleared, RevTransDetailNo, PSTAmount, PSTReturnNo, InventoryGradeId, InventoryTransactionType, PSTUsed, RowID, DetailNo, DetailGroup, DetailType, ScreenAmount, ScreenTaxCode, ScreenGSTAmount, ScreenPSTAmount, ScreenPSTUsed, ScreenPSTChecked ")
            sSQL.Append("FROM Transactions_Details")
            ' Len gives 0 for Nothing and for an empty string alike, so either one leaves out the
            ' clause. The text is appended verbatim.
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString

        End Function

        ''' <summary>
        ''' Totals Amount over every detail line whose Column equals sColumnType, across all
        ''' transactions.
        ''' </summary>
        Public Shared Function GetTransactionDetailSum(ByVal sColumnType As String) As Decimal
            Dim sSQL As StringBuilder
            Dim decValue As Decimal

            sSQL = New StringBuilder()
            ' The trailing space keeps the table name apart from the Where appended next.
            sSQL.Append("Select Sum(Amount) From Transactions_Details ")
            ' Single quotes are doubled so the value stays inside the literal; for example,
            ' O'Brien becomes 'O''Brien'.
            sSQL.Append("Where [Column] = '" & Replace(sColumnType, "'", "''") & "'")
            ' The query returns one value, which GetItemDecimal turns into a Decimal. For example,
            ' lines in that Column with Amounts 100.00 and -25.50 total 74.50.
            decValue = mobjImportDatahelper.GetItemDecimal(sSQL.ToString)

            Return decValue
        End Function

        ''' <summary>
        ''' For example, sType "B" gives "WHERE Type = 'B' ORDER BY TransactionDetailNo", and each
        ''' entry is a full iclsTransactionsDetails object.
        ''' </summary>
        Public Shared Function GetArrayListByType(ByVal sType As String) As ArrayList
            ' Quotes are doubled as in GetTransactionDetailSum. Results are ordered by
            ' TransactionDetailNo.
            Return GetArrayList("Type = '" & Replace(sType, "'", "''") & "'", "TransactionDetailNo")
        End Function

        ''' <summary>
        ''' Lists the TransactionDetailNo of Type 'B' lines whose AcctNo is not an account with
        ''' TypeCode 'B' or 'R'. Only lines with RevTransDetailNo = 0 are included.
        ''' </summary>
        Public Shared Function GetBankDetailWithNoBankAccount() As ArrayList
            ' Unlike the other queries in this class, only detail numbers come back here, not
            ' mapped objects. intTransDetailNo is declared but the loop reads straight from the
            ' reader.
            Dim strSql As String
            Dim intTransDetailNo As Integer
            Dim rdr As OleDbDataReader
            Dim alOject As New ArrayList

            strSql = "SELECT TransactionDetailNo FROM Transactions_Details "
            ' The Type and TypeCode literals go through DbString, while the reversed-payment
            ' queries below write their quotes inline.
            strSql &= "WHERE Type = " & DbString("B") & " AND "
            ' Example: a Type 'B' line posted to an account whose TypeCode is 'B' is excluded. A
            ' line posted to an account with any other TypeCode, or to an AcctNo not in Accounts
            ' at all, is kept.
            strSql &= "AcctNo NOT IN (SELECT AcctNo FROM Accounts "
            strSql &= "WHERE TypeCode = " & DbString("B")
            ' The OR sits inside the subquery's parentheses. It widens only the list of accounts
            ' and does not loosen the outer Type and RevTransDetailNo tests.
            strSql &= " OR TypeCode = " & DbString("R") & ") "
            ' Only an exact 0 passes. A NULL RevTransDetailNo is not equal to 0 in SQL, so such
            ' lines are also left out.
            strSql &= "AND RevTransDetailNo = 0"
            rdr = mobjImportDatahelper.GetDataReader(strSql)
            Do While rdr.Read
                If Not rdr.IsDBNull(0) Then
                    ' Numbers are stored as strings, not Integer, so callers must compare or
                    ' convert them in that form. Rows with a NULL TransactionDetailNo are skipped.
                    alOject.Add(CStr(rdr.GetInt32(0)))
                End If
            Loop
            ' Every row has been read by this point. An empty result returns an empty list, not
            ' Nothing.
            rdr.Close()

            Return alOject

        End Function

        ''' <summary>
        ''' Returns Type 'Y' lines with RevTransDetailNo = 0 whose RefTransNo names a transaction
        ''' with at least one detail line where RevTransDetailNo is not 0. The subquery does not
        ''' filter on Type, so any such line in the referenced transaction qualifies.
        ''' </summary>
        Public Shared Function GetPayablePaymentsOnReversed() As ArrayList
            Dim strWhere As String

            ' The Type literal is written with inline quotes here rather than through DbString.
            strWhere = "Type = 'Y' AND "
            strWhere &= "RevTransDetailNo = 0 AND "
            ' Example: a Type 'Y' line with RefTransNo 50 is returned when any line of transaction
            ' 50 has RevTransDetailNo other than 0, such as 12, provided the 'Y' line's own
            ' RevTransDetailNo is 0.
            strWhere &= "RefTransNo IN (SELECT TransactionNo FROM Transactions_Details WHERE RevTransDetailNo <> 0)"

            ' Results come back as full objects through GetArrayList, sorted by TransactionNo. The
            ' query does not fix the order of lines within one transaction.
            Return GetArrayList(strWhere, "TransactionNo")

        End Function

        ''' <summary>
        ''' This is the same selection as GetPayablePaymentsOnReversed, but for Type 'H' lines. It
        ''' is also ordered by TransactionNo.
        ''' </summary>
        Public Shared Function GetReceivablePaymentsOnReversed() As ArrayList
            Dim strWhere As String

            ' Only the Type literal differs from GetPayablePaymentsOnReversed. A change to the
            ' subquery or the RevTransDetailNo test affects the two methods only if both are
            ' edited.
            strWhere = "Type = 'H' AND "
            strWhere &= "RevTransDetailNo = 0 AND "
            strWhere &= "RefTransNo IN (SELECT TransactionNo FROM Transactions_Details WHERE RevTransDetailNo <> 0)"

            Return GetArrayList(strWhere, "TransactionNo")

        End Function

        ''' <summary>
        ''' Sets AcctNo on the single line whose TransactionDetailNo matches and returns whatever
        ''' Execute returns. Nothing else on the line changes.
        ''' </summary>
        Public Shared Function UpdateBankDetailsWithoutBankAcct(ByVal intTransDetailNo As Integer, ByVal iAcctNo As Integer) As Integer
            Dim strSql As String

            strSql = String.Empty

            ' The trailing space here and the leading space before SET give a double space, which
            ' SQL ignores.
            strSql = "UPDATE Transactions_Details "
            ' The new account number goes through DbString, while the detail number in the WHERE
            ' clause is concatenated with VB's implicit conversion.
            strSql = strSql & " SET AcctNo = " & DbString(iAcctNo)
            strSql = strSql & " WHERE TransactionDetailNo = " & intTransDetailNo

            Return mobjImportDatahelper.Execute(strSql)
        End Function

        Public Shared Function UpdateAmount(ByVal intTransDetailNo As Integer, ByVal iAcctNo As Integer, ByVal dAmount As Decimal) As Integer
            Dim strSql As String

            strSql = String.Empty

            strSql = "UPDATE Transactions_Details "
            ' The Decimal is handed to DbString for its SQL text, not concatenated directly like
            ' the detail number.
            strSql = strSql & " SET Amount = " & DbString(dAmount)
            strSql = strSql & " WHERE TransactionDetailNo = " & intTransDetailNo

            Return mobjImportDatahelper.Execute(strSql)
        End Function
        ''' <summary>
        ''' Amount and [Column] are set in one statement, so either both change or neither does.
        ''' </summary>
        Public Shared Function UpdateAmountAndColumn(ByVal intTransDetailNo As Integer, ByVal iAcctNo As Integer, ByVal dAmount As Decimal, ByVal strColumn As String) As Integer
            Dim strSql As String

            strSql = String.Empty

            strSql = "UPDATE Transactions_Details "
            strSql = strSql & " SET Amount = " & DbString(dAmount)
            ' Column is bracketed here for the same keyword reason as in GetSelectString. Without
            ' the brackets the statement would not parse.
            strSql = strSql & ", [Column] = " & DbString(strColumn)
            ' The parentheses only group the condition. The row matched is the same as in
            ' UpdateAmount.
            strSql = strSql & " WHERE (TransactionDetailNo = " & intTransDetailNo & ")"

            ' Whatever Execute reports is returned unchanged to the caller.
            Return mobjImportDatahelper.Execute(strSql)
        End Function


    End Class
    ''' <summary>
    ''' Loads Transactions_Unrec rows into iclsTransactionsUnrec.
    ''' </summary>
    Private Class iprvTransactionsUnrec
        ''' <summary>
        ''' Returns Nothing when no unreconciled transaction has this number.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iTransactionNo As Integer) As iclsTransactionsUnrec
            ' This lookup is by TransactionNo, the header key of Transactions_Unrec. It uses
            ' SELECT *, so MapToObject's 28 ordinals also rely on the table's own column order.
            Dim sSQL As StringBuilder
            Dim rdr As OleDbDataReader
            Dim objValue As iclsTransactionsUnrec

            sSQL = New StringBuilder(500)
            objValue = Nothing

            sSQL.Append("SELECT * FROM Transactions_Unrec")
            sSQL.Append(" WHERE ")
            ' For example, 300 gives "WHERE TransactionNo = 300".
            sSQL.Append("TransactionNo = " & iTransactionNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                objValue = MapToObject(rdr)
            End If
            rdr.Close()

            Return objValue

        End Function
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' One entry is made for each transaction header, with an empty result giving an empty
        ''' Hashtable.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim objHash As Hashtable
            Dim objValue As iclsTransactionsUnrec

            rdr = GetDataReader(sWhere, sOrderBy)

            objHash = New Hashtable
            Do While rdr.Read
                objValue = MapToObject(rdr)
                ' The key is the text form of TransactionNo (ordinal 0). A repeated TransactionNo
                ' makes Hashtable.Add throw.
                objHash.Add(rdr.GetInt32(0).ToString, objValue)
            Loop
            rdr.Close()

            Return objHash
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' Rows are kept in reader order with no duplicate check, so a repeated TransactionNo
        ''' yields two entries.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim arl As ArrayList
            Dim objValue As iclsTransactionsUnrec

            rdr = GetDataReader(sWhere, sOrderBy)

            arl = New ArrayList
            Do While rdr.Read
                objValue = MapToObject(rdr)
                arl.Add(objValue)
            Loop
            rdr.Close()

            Return arl
        End Function
        ''' <summary>
        ''' Ordinals 0 to 27 follow the list in GetSelectString, where ordinal 1 is [Date] mapped to
        ''' DateFld. GetInt16 is used for PeriodNo, GSTRefNo, PSTRefNo and Version, so those columns
        ''' must be Short. GSTRate and PSTRate must be Double.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsTransactionsUnrec
            Dim objValue As iclsTransactionsUnrec

            ' A new object for each row keeps NULL columns at the class default.
            objValue = New iclsTransactionsUnrec

            If Not rdr.IsDBNull(0) Then
                objValue.TransactionNo = rdr.GetInt32(0)
            End If
            If Not rdr.IsDBNull(1) Then
                ' Ordinal 1 is the bracketed [Date] column, read with GetDateTime. The provider
                ' must return it as a date type, or the getter throws.
                objValue.DateFld = rdr.GetDateTime(1)
            End If
            If Not rdr.IsDBNull(2) Then
                objValue.Type = rdr.GetString(2)
            End If
            If Not rdr.IsDBNull(3) Then
                objValue.OpenBal = rdr.GetString(3)
            End If
            If Not rdr.IsDBNull(4) Then
                objValue.Number = rdr.GetString(4)
            End If
            If Not rdr.IsDBNull(5) Then
                objValue.Description = rdr.GetString(5)
            End If
            If Not rdr.IsDBNull(6) Then
                objValue.Amount = rdr.GetDecimal(6)
            End If
            If Not rdr.IsDBNull(7) Then
                objValue.PeriodNo = rdr.GetInt16(7)
            End If
            If Not rdr.IsDBNull(8) Then
                objValue.RevTransNo = rdr.GetInt32(8)
            End If
            If Not rdr.IsDBNull(9) Then
                objValue.GSTRefNo = rdr.GetInt16(9)
            End If
            If Not rdr.IsDBNull(10) Then
                objValue.PSTRefNo = rdr.GetInt16(10)
            End If
            If Not rdr.IsDBNull(11) Then
                objValue.Source = rdr.GetString(11)
            End If
            If Not rdr.IsDBNull(12) Then
                objValue.PaymentMethod = rdr.GetString(12)
            End If
            If Not rdr.IsDBNull(13) Then
                objValue.NonReversable = rdr.GetString(13)
            End If
            If Not rdr.IsDBNull(14) Then
                objValue.HistoricalTransNo = rdr.GetInt32(14)
            End If
            If Not rdr.IsDBNull(15) Then
                ' As in the detail tables, RowID is read as text.
                objValue.RowID = rdr.GetString(15)
            End If
            If Not rdr.IsDBNull(16) Then
                objValue.OriginalNo = rdr.GetInt32(16)
            End If
            If Not rdr.IsDBNull(17) Then
                objValue.NameAddress = rdr.GetString(17)
            End If
            If Not rdr.IsDBNull(18) Then
                objValue.CardNo = rdr.GetInt32(18)
            End If
            If Not rdr.IsDBNull(19) Then
                objValue.PrintInvoice = rdr.GetString(19)
            End If
            If Not rdr.IsDBNull(20) Then
                objValue.QueueInvoice = rdr.GetString(20)
            End If
            If Not rdr.IsDBNull(21) Then
                objValue.PSACardNo = rdr.GetInt32(21)
            End If
            If Not rdr.IsDBNull(22) Then
                objValue.GSTRate = rdr.GetDouble(22)
            End If
            If Not rdr.IsDBNull(23) Then
                objValue.PSTRate = rdr.GetDouble(23)
            End If
            If Not rdr.IsDBNull(24) Then
                objValue.PSTBasis = rdr.GetString(24)
            End If
            If Not rdr.IsDBNull(25) Then
                objValue.PSTDetail = rdr.GetString(25)
            End If
            If Not rdr.IsDBNull(26) Then
                objValue.Version = rdr.GetInt16(26)
            End If
            If Not rdr.IsDBNull(27) Then
                ' OriginalDate is the second date column and, like [Date], must come back as
                ' DateTime.
                objValue.OriginalDate = rdr.GetDateTime(27)
            End If

            Return objValue

        End Function
        ''' <summary>
        ''' This returns an open reader over GetSelectString's column list. The calling loader
        ''' closes it.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Dim sSQL As String

            sSQL = GetSelectString(sWhere, sOrderBy)
            Return mobjImportDatahelper.GetDataReader(sSQL)
        End Function
        ''' <summary>
        ''' It uses the same query text as GetDataReader but returns a DataSet from the helper.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Dim sSQL As String

            sSQL = GetSelectString(sWhere, sOrderBy)
            Return mobjImportDatahelper.GetDataset(sSQL)
        End Function
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder

            sSQL = New StringBuilder(500)
            sSQL.Append("SELECT ")
            ' [Date] and [Number] are bracketed so they are not parsed as SQL keywords or
            ' functions. This order fixes the ordinals used in MapToObject.
            sSQL.Append("TransactionNo, [Date], Type, OpenBal, [Number], Description, Amount, PeriodNo, RevTransNo, GSTRefNo, PSTRefNo, Source, PaymentMethod, NonReversable, HistoricalTransNo, RowID, OriginalNo, NameAddress, CardNo, PrintInvoice, QueueInvoice, PSACardNo, GSTRate, PSTRate, PSTBasis, PSTDetail, Version, OriginalDate ")
            sSQL.Append("FROM Transactions_Unrec")
            ' As in the other loaders, a Nothing or empty sWhere or sOrderBy leaves out its
            ' clause, and any other text is appended verbatim.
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
    ''' Loads Transactions_Unrec_Details rows into iclsTransactionsUnrecDetails.
    ''' </summary>
    Private Class iprvTransactionsUnrecDetails
        ''' <summary>
        ''' Returns Nothing when no unreconciled detail line has this number.
        ''' </summary>
        Public Shared Function GetByKey(ByVal iTransactionDetailNo As Integer) As iclsTransactionsUnrecDetails
            ' This looks up one line of Transactions_Unrec_Details by TransactionDetailNo using
            ' SELECT *, and maps only the first row found.
            Dim sSQL As StringBuilder
            Dim rdr As OleDbDataReader
            Dim objValue As iclsTransactionsUnrecDetails

            sSQL = New StringBuilder(500)
            objValue = Nothing

            sSQL.Append("SELECT * FROM Transactions_Unrec_Details")
            sSQL.Append(" WHERE ")
            ' For example, 88 gives "WHERE TransactionDetailNo = 88".
            sSQL.Append("TransactionDetailNo = " & iTransactionDetailNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                objValue = MapToObject(rdr)
            End If
            rdr.Close()

            Return objValue

        End Function
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim objHash As Hashtable
            Dim objValue As iclsTransactionsUnrecDetails

            rdr = GetDataReader(sWhere, sOrderBy)

            objHash = New Hashtable
            Do While rdr.Read
                objValue = MapToObject(rdr)
                ' As for Transactions_Details, the key is TransactionDetailNo at ordinal 1. Lines
                ' sharing a TransactionNo can all be stored, but a repeated detail number throws.
                objHash.Add(rdr.GetInt32(1).ToString, objValue)
            Loop
            rdr.Close()

            Return objHash
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' This returns every matching row in reader order. An empty result gives an empty list.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim arl As ArrayList
            Dim objValue As iclsTransactionsUnrecDetails

            rdr = GetDataReader(sWhere, sOrderBy)

            arl = New ArrayList
            Do While rdr.Read
                objValue = MapToObject(rdr)
                arl.Add(objValue)
            Loop
            rdr.Close()

            Return arl
        End Function
        ''' <summary>
        ''' This mapper is identical to the one for Transactions_Details. Ordinals 0 to 31 must
        ''' match this class's GetSelectString, and GetByKey's SELECT * relies on the table having
        ''' the same order.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsTransactionsUnrecDetails
            Dim objValue As iclsTransactionsUnrecDetails

            ' A fresh object for each row means NULL columns keep the class default.
            objValue = New iclsTransactionsUnrecDetails

            ' Ordinal 0 is TransactionNo and ordinal 1 is TransactionDetailNo, the hashtable key,
            ' matching the first two names in GetSelectString below.
            If Not rdr.IsDBNull(0) Then
                objValue.TransactionNo = rdr.GetInt32(0)
            End If
            If Not rdr.IsDBNull(1) Then
                objValue.TransactionDetailNo = rdr.GetInt32(1)
            End If
            If Not rdr.IsDBNull(2) Then
                objValue.Type = rdr.GetString(2)
            End If
            If Not rdr.IsDBNull(3) Then
                objValue.OpenBal = rdr.GetString(3)
            End If
            If Not rdr.IsDBNull(4) Then
                objValue.Description = rdr.GetString(4)
            End If
            If Not rdr.IsDBNull(5) Then
                objValue.AcctNo = rdr.GetInt32(5)
            End If
            If Not rdr.IsDBNull(6) Then
                objValue.Column = rdr.GetString(6)
            End If
            If Not rdr.IsDBNull(7) Then
                objValue.Amount = rdr.GetDecimal(7)
            End If
            If Not rdr.IsDBNull(8) Then
                objValue.Quantity = rdr.GetDouble(8)
            End If
            If Not rdr.IsDBNull(9) Then
                objValue.QuantityLabel = rdr.GetString(9)
            End If
            If Not rdr.IsDBNull(10) Then
                objValue.GSTUsed = rdr.GetString(10)
            End If
            If Not rdr.IsDBNull(11) Then
                objValue.GSTReturnNo = rdr.GetInt16(11)
            End If
            If Not rdr.IsDBNull(12) Then
                objValue.GSTAmount = rdr.GetDecimal(12)
            End If
            If Not rdr.IsDBNull(13) Then
                objValue.AssetNo = rdr.GetInt32(13)
            End If
            If Not rdr.IsDBNull(14) Then
                objValue.RefTransNo = rdr.GetInt32(14)
            End If
            If Not rdr.IsDBNull(15) Then
                objValue.ItemCleared = rdr.GetString(15)
            End If
            If Not rdr.IsDBNull(16) Then
                objValue.RevTransDetailNo = rdr.GetInt32(16)
            End If
            If Not rdr.IsDBNull(17) Then
                objValue.PSTAmount = rdr.GetDecimal(17)
            End If
            If Not rdr.IsDBNull(18) Then
                objValue.PSTReturnNo = rdr.GetInt16(18)
            End If
            If Not rdr.IsDBNull(19) Then
                objValue.InventoryGradeId = rdr.GetInt16(19)
            End If
            If Not rdr.IsDBNull(20) Then
                objValue.InventoryTransactionType = rdr.GetString(20)
            End If
            If Not rdr.IsDBNull(21) Then
                objValue.PSTUsed = rdr.GetString(21)
            End If
            If Not rdr.IsDBNull(22) Then
                objValue.RowID = rdr.GetString(22)
            End If
            If Not rdr.IsDBNull(23) Then
                objValue.DetailNo = rdr.GetInt32(23)
            End If
            If Not rdr.IsDBNull(24) Then
                objValue.DetailGroup = rdr.GetInt32(24)
            End If
            If Not rdr.IsDBNull(25) Then
                objValue.DetailType = rdr.GetString(25)
            End If
            If Not rdr.IsDBNull(26) Then
                objValue.ScreenAmount = rdr.GetDecimal(26)
            End If
            If Not rdr.IsDBNull(27) Then
                objValue.ScreenTaxCode = rdr.GetString(27)
            End If
            If Not rdr.IsDBNull(28) Then
                objValue.ScreenGSTAmount = rdr.GetDecimal(28)
            End If
            If Not rdr.IsDBNull(29) Then
                objValue.ScreenPSTAmount = rdr.GetDecimal(29)
            End If
            If Not rdr.IsDBNull(30) Then
                objValue.ScreenPSTUsed = rdr.GetString(30)
            End If
            If Not rdr.IsDBNull(31) Then
                objValue.ScreenPSTChecked = rdr.GetString(31)
            End If

            Return objValue

        End Function
        ''' <summary>
        ''' The returned reader is open, and the loader that asked for it closes it after its loop.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Dim sSQL As String

            sSQL = GetSelectString(sWhere, sOrderBy)
            Return mobjImportDatahelper.GetDataReader(sSQL)
        End Function
        ''' <summary>
        ''' It uses the same query as GetDataReader, returned as a DataSet from the helper.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Dim sSQL As String

            sSQL = GetSelectString(sWhere, sOrderBy)
            Return mobjImportDatahelper.GetDataset(sSQL)
        End Function
        Private Shared Function GetSelectString(ByVal sWhere As String, ByVal sOrderBy As String) As String
            Dim sSQL As StringBuilder

            sSQL = New StringBuilder(500)
            sSQL.Append("SELECT ")
            ' This list matches the Transactions_Details list name for name and in order. That is
            ' why the two MapToObject methods can share the same ordinals.
            sSQL.Append("TransactionNo, TransactionDetailNo, Type, OpenBal, Description, AcctNo, [Column], Amount, Quantity, QuantityLabel, GSTUsed, GSTReturnNo, GSTAmount, AssetNo, RefTransNo, ItemCleared, RevTransDetailNo, PSTAmount, PSTReturnNo, InventoryGradeId, InventoryTransactionType, PSTUsed, RowID, DetailNo, DetailGroup, DetailType, ScreenAmount, ScreenTaxCode, ScreenGSTAmount, ScreenPSTAmount, ScreenPSTUsed, ScreenPSTChecked ")
            sSQL.Append("FROM Transactions_Unrec_Details")
            ' A Nothing or empty clause argument is left out, and anything else is appended as
            ' written.
            If Len(sWhere) > 0 Then
                sSQL.Append(" WHERE " & sWhere)
            End If
            If Len(sOrderBy) > 0 Then
                sSQL.Append(" ORDER BY " & sOrderBy)
            End If

            Return sSQL.ToString

        End Function

    End Class
    Partial Private Class iprvYearEndControl
        ''' <summary>
        ''' There is no WHERE clause. The result is the first row the reader returns, or Nothing
        ''' when the table is empty.
        ''' </summary>
        Public Shared Function GetByKey() As iclsYearEndControl
            ' Year_End_Control is read as a single-row table. This method takes no key and maps
            ' only the first row the reader returns.
            Dim sSQL As StringBuilder
            Dim rdr As OleDbDataReader
            Dim objValue As iclsYearEndControl

            sSQL = New StringBuilder(500)
            objValue = Nothing

            ' SELECT * means MapToObject's five ordinals follow the table's own column order here.
            sSQL.Append("SELECT * FROM Year_End_Control")

            rdr = mobjImportDatahelper.GetDataReader(sSQL.ToString)
            If rdr.Read Then
                objValue = MapToObject(rdr)
            End If
            rdr.Close()

            Return objValue

        End Function
        ''' <summary>
        ''' Because GetHashTable stores every row under "0", this call succeeds only while the table
        ''' holds at most one row.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function
        ''' <summary>
        ''' Callers read the single control row with the key "0". An empty table gives an empty
        ''' Hashtable.
        ''' </summary>
        Public Shared Function GetHashTable(ByVal sWhere As String, ByVal sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim objHash As Hashtable
            Dim objValue As iclsYearEndControl

            rdr = GetDataReader(sWhere, sOrderBy)

            objHash = New Hashtable
            Do While rdr.Read
                objValue = MapToObject(rdr)
                ' Every row is stored under the same key "0", so Year_End_Control is expected to
                ' hold one row. A second row makes Hashtable.Add throw ArgumentException.
                objHash.Add("0", objValue)
            Loop
            rdr.Close()

            Return objHash
        End Function
        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function
        ''' <summary>
        ''' No key is involved in this list, so any number of rows, including none, is returned
        ''' without error.
        ''' </summary>
        Public Shared Function GetArrayList(ByVal sWhere As String, ByVal sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim arl As ArrayList
            Dim objValue As iclsYearEndControl

            rdr = GetDataReader(sWhere, sOrderBy)

            arl = New ArrayList
            Do While rdr.Read
                objValue = MapToObject(rdr)
                arl.Add(objValue)
            Loop
            rdr.Close()

            Return arl
        End Function
        ''' <summary>
        ''' Ordinals 0 to 4 map Mode, BackupName, DBLink, DepTransNo and TermLossTransNo in that
        ''' order. The two transaction numbers must come back as Int32.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsYearEndControl
            Dim objValue As iclsYearEndControl

            ' A new object for each row keeps NULL columns at the class default.
            objValue = New iclsYearEndControl

            ' Mode, BackupName and DBLink are read as text and must come back as strings, or
            ' GetString throws.
            If Not rdr.IsDBNull(0) Then
                objValue.Mode = rdr.GetString(0)
            End If
            If Not rdr.IsDBNull(1) Then
                objValue.BackupName = rdr.GetString(1)
            End If
            If Not rdr.IsDBNull(2) Then
                objValue.DBLink = rdr.GetString(2)
            End If
            If Not rdr.IsDBNull(3) Then
                objValue.DepTransNo = rdr.GetInt32(3)
            End If
            If Not rdr.IsDBNull(4) Then
                objValue.TermLossTransNo = rdr.GetInt32(4)
            End If

            Return objValue

        End Function
        ''' <summary>
        ''' The reader is built from this class's GetSelectString, so that column list must also
        ''' begin with the five fields in MapToObject's order.
        ''' </summary>
        Private Shared Function GetDataReader(ByVal sWhere As String, ByVal sOrderBy As String) As OleDbDataReader
            Dim sSQL As String

            sSQL = GetSelectString(sWhere, sOrderBy)
            Return mobjImportDatahelper.GetDataReader(sSQL)
        End Function
        ''' <summary>
        ''' It uses the same query text as GetDataReader, returned as a DataSet from the helper.
        ''' </summary>
        Private Shared Function GetDataSet(ByVal sWhere As String, ByVal sOrderBy As String) As DataSet
            Dim sSQL As String

            sSQL = GetSelectString(sWhere, sOrderBy)
            Return mobjImportDatahelper.GetDataset(sSQL)
        End Function

    End Class
#End Region

End Class
End Namespace
