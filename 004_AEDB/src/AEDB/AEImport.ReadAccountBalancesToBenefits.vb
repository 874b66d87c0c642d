' Provides read-only access to the import database, plus account-balance calculations built on top
' of those reads. The balance helpers take a fiscal-year range from the business record, start
' from the stored balance for an account, and then adjust it. For the mandatory payables or
' receivables accounts they add matching accrual entries; for the current-earnings account they
' replace the balance with a computed figure. Each table class follows one pattern: GetHashTable
' and GetArrayList build an explicit column list in GetSelectString, open a reader through the
' shared mobjImportDatahelper, map each row by column position in MapToObject, and close the
' reader after the loop. GetByKey instead uses SELECT * with a key filter and reads at most one
' row.
Imports System.Text
Imports System.Data.OleDb


Namespace AEDB
Partial Public Class AEImport

#Region "Account Balance Collection"

    Partial Private Class iprvAccounts

        ''' <summary>
        ''' Default range for the balance is the fiscal year from the business record, so callers
        ''' need no dates; the work is done by the three-argument overload.
        ''' </summary>
        Public Shared Function GetBalanceByAcctNo(iAcctNo As Integer) As iclsAccountBalance
            Dim dtBeg As Date
            Dim dtEnd As Date

            Dim bus As iclsBusinessInfo = iprvBusinessInfo.GetRecord

            dtBeg = bus.FiscalYearBeg
            dtEnd = bus.FiscalYearEnd

            Return GetBalanceByAcctNo(iAcctNo, dtBeg, dtEnd)
        End Function

        ''' <summary>
        ''' Fetches the sorted accrual list for the current fiscal year, reading both range ends
        ''' from the business record on each call.
        ''' </summary>
        Public Shared Function GetSortedListAccrualNoDateTime(iAcctNo As Integer) As ArrayList
            Dim dtBeg As Date
            Dim dtEnd As Date
            Dim rates As ArrayList

            Dim bus As iclsBusinessInfo = iprvBusinessInfo.GetRecord

            dtBeg = bus.FiscalYearBeg
            dtEnd = bus.FiscalYearEnd

            rates = iprvAccountBalance.GetSortedListAccrualARByDate(dtBeg, dtEnd)

            Return rates
        End Function


        ''' <summary>
        ''' Builds the balance in up to three steps: the stored balance for the account and range,
        ''' then accrual additions for the payables or receivables account, then a current-earnings
        ''' override. An account with no stored row still gets a result object, so the method does
        ''' not return Nothing from this path.
        ''' </summary>
        Public Shared Function GetBalanceByAcctNo(iAcctNo As Integer, dtMinDate As Date, dtMaxDate As Date) As iclsAccountBalance
            Dim bal As ArrayList
            Dim total As iclsAccountBalance
            Dim acc As iclsAccountBalance

            Dim abdb As New iprvAccountBalance

            ' Returns Nothing when no stored balance exists for this account and range, which the
            ' next block handles.
            total = iprvAccountBalance.GetByAcctNoAndDate(iAcctNo, dtMinDate, dtMaxDate)

            ' Creates an empty balance tagged with the requested account number, so the later +=
            ' and = steps have an object to update and the result still names its account.
            If total Is Nothing Then
                total = New iclsAccountBalance
                total.AcctNo = iAcctNo
            End If

            ' Or (not OrElse) evaluates both mandatory-account lookups every time, even when the
            ' first comparison already matches.
            If iAcctNo = iprvMandatoryInfo.GetMandAcctNo("AccountsPayableAcct") Or iAcctNo = iprvMandatoryInfo.GetMandAcctNo("AccountsReceivableAcct") Then

                ' The list covers every account with accruals in the range, which is why the loop
                ' below keeps only entries whose AcctNo equals the requested one.
                bal = iprvAccountBalance.GetSortedListAccrualARByDate(dtMinDate, dtMaxDate)

                ' Several entries for the same account accumulate; for example a stored balance of
                ' 1000 with accrual entries of 200 and -50 for this account ends at 1150.
                For Each acc In bal
                    If acc.AcctNo = iAcctNo Then
                        total.Balance += acc.Balance
                    End If
                Next
            End If

            ' Unlike the accrual step, this assigns rather than adds, so any stored balance for
            ' the current-earnings account is discarded in favour of the computed earnings for the
            ' range.
            If iAcctNo = iprvMandatoryInfo.GetMandAcctNo("CurrentEarningsAcct") Then
                acc = iprvAccountBalance.GetCurrentEarningsByDate(dtMinDate, dtMaxDate)
                total.Balance = acc.Balance

            End If

            ' Returns an object that the caller owns; it is either built here or came back from
            ' the balance lookup above.
            Return total
        End Function


    End Class

#End Region

#Region "Activity_Log DA"

    ''' <summary>
    ''' Reads Activity_Log rows into iclsActivityLog objects, keyed by ActivityLogID when a
    ''' hashtable is requested.
    ''' </summary>
    Private Class iprvActivityLog

        ''' <summary>
        ''' Looks up one row by its numeric ID and returns Nothing when no row matches.
        ''' </summary>
        Public Shared Function GetByKey(iActivityLogID As Integer) As iclsActivityLog
            Dim rdr As OleDbDataReader

            Dim query As New StringBuilder(500)
            Dim ent As iclsActivityLog = Nothing

            query.Append("SELECT * FROM Activity_Log")
            query.Append(" WHERE ")
            ' Formats the integer with the explicit provider glbCulture.AppNeutral instead of the
            ' thread culture, so the text in the SQL does not change with regional settings.
            query.Append("ActivityLogID = " & iActivityLogID.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(query.ToString())

            ' Only the first row is read; if the key somehow matched more rows, the rest are
            ' ignored.
            If rdr.Read() Then
                ent = MapToObject(rdr)
            End If

            ' Closes the reader before returning, since MapToObject has already copied the values
            ' into the entity.
            rdr.Close()

            Return ent
        End Function

        ''' <summary>
        ''' Empty strings make GetSelectString leave out both the WHERE and the ORDER BY clauses, so
        ''' every row comes back in the order the provider returns it.
        ''' </summary>
        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        ''' <summary>
        ''' sWhere and sOrderBy are appended to the SQL verbatim, without the WHERE and ORDER BY
        ''' keywords. The caller supplies the column names and the quoting.
        ''' </summary>
        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim ent As iclsActivityLog
            Dim hash As Hashtable

            rdr = GetDataReader(sWhere, sOrderBy)

            hash = New Hashtable

            Do While rdr.Read()
                ent = MapToObject(rdr)

                ' Position 5 is ActivityLogID in the column list from GetSelectString, so the key
                ' is the ID as text, for example "42". Hashtable.Add throws on a repeated key. The
                ' key is read directly, so a null ID throws here even though MapToObject skips it.
                hash.Add(rdr.GetInt32(5).ToString(), ent)
            Loop

            rdr.Close()

            Return hash
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        ''' <summary>
        ''' Keeps the reader's row order, so sOrderBy decides the order of the list; without it the
        ''' order is whatever the provider returns.
        ''' </summary>
        Public Shared Function GetArrayList(sWhere As String, sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim ent As iclsActivityLog
            Dim list As ArrayList

            rdr = GetDataReader(sWhere, sOrderBy)

            list = New ArrayList

            Do While rdr.Read()
                ent = MapToObject(rdr)

                list.Add(ent)
            Loop

            rdr.Close()

            Return list
        End Function

        ''' <summary>
        ''' Maps by column position, not by name. For GetByKey's SELECT *, this assumes the table's
        ''' own column order matches the list in GetSelectString.
        ''' </summary>
        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsActivityLog
            Dim ent As iclsActivityLog
            ent = New iclsActivityLog

            ' Each IsDBNull check skips the Get call for nulls, which would otherwise throw; a
            ' null column leaves the entity property at its initial value.
            If Not rdr.IsDBNull(0) Then ent.TimeStamp = rdr.GetDateTime(0)
            If Not rdr.IsDBNull(1) Then ent.TableName = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then ent.Action = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then ent.KeyValues = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then ent.Version = rdr.GetInt32(4)
            If Not rdr.IsDBNull(5) Then ent.ActivityLogID = rdr.GetInt32(5)

            Return ent
        End Function

        Private Shared Function GetDataReader(sWhere As String, sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Same SELECT as the reader path, but the whole result is loaded into a DataSet through
        ''' the helper.
        ''' </summary>
        Private Shared Function GetDataSet(sWhere As String, sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        ''' <summary>
        ''' Builds the SELECT whose column order fixes the ordinals used by MapToObject and
        ''' GetHashTable; reordering this list means changing those positions too.
        ''' </summary>
        Private Shared Function GetSelectString(sWhere As String, sOrderBy As String) As String
            Dim query As New StringBuilder(500)

            query.Append("SELECT ")

            ' Square brackets make TimeStamp and Action parse as column names rather than SQL
            ' keywords.
            query.Append("[TimeStamp], TableName, [Action], KeyValues, Version, ActivityLogID ")
            query.Append("FROM Activity_Log")

            ' Len returns 0 for both Nothing and "", so either value leaves the clause out.
            If Len(sWhere) > 0 Then query.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then query.Append(" ORDER BY " & sOrderBy)

            Return query.ToString()
        End Function
    End Class

#End Region

#Region "AgriStability_Commodity DA"

    ''' <summary>
    ''' Reads AgriStability_Commodity rows, keyed by the text Code column.
    ''' </summary>
    Private Class iprvAgriStabilityCommodity

        ''' <summary>
        ''' The key is a string, so it is embedded as a quoted SQL literal rather than a number.
        ''' </summary>
        Public Shared Function GetByKey(sCode As String) As iclsAgriStabilityCommodity
            Dim rdr As OleDbDataReader

            Dim query As New StringBuilder(500)
            Dim ent As iclsAgriStabilityCommodity = Nothing

            query.Append("SELECT * FROM AgriStability_Commodity")
            query.Append(" WHERE ")
            ' Doubling each apostrophe keeps the value inside one SQL string literal; for example
            ' A'B becomes 'A''B'.
            query.Append("Code = '" & Replace(sCode, "'", "''") & "'")

            rdr = mobjImportDatahelper.GetDataReader(query.ToString())

            If rdr.Read() Then
                ent = MapToObject(rdr)
            End If

            rdr.Close()

            Return ent
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim ent As iclsAgriStabilityCommodity
            Dim hash As Hashtable

            rdr = GetDataReader(sWhere, sOrderBy)

            hash = New Hashtable

            Do While rdr.Read()
                ent = MapToObject(rdr)

                ' Keys by the Code column at position 0, as is; codes that differ only in letter
                ' case are distinct keys in the default Hashtable.
                hash.Add(rdr.GetString(0), ent)
            Loop

            rdr.Close()

            Return hash
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(sWhere As String, sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim ent As iclsAgriStabilityCommodity
            Dim list As ArrayList

            rdr = GetDataReader(sWhere, sOrderBy)

            list = New ArrayList

            Do While rdr.Read()
                ent = MapToObject(rdr)

                list.Add(ent)
            Loop

            rdr.Close()

            Return list
        End Function

        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsAgriStabilityCommodity
            Dim ent As iclsAgriStabilityCommodity
            ent = New iclsAgriStabilityCommodity

            If Not rdr.IsDBNull(0) Then ent.Code = rdr.GetString(0)
            If Not rdr.IsDBNull(1) Then ent.AccountType = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then ent.SortOrder = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then ent.Section = rdr.GetString(3)
            ' CaisEligible is read as a Boolean column, so the database column must map to a
            ' boolean type or GetBoolean throws.
            If Not rdr.IsDBNull(4) Then ent.CaisEligible = rdr.GetBoolean(4)
            If Not rdr.IsDBNull(5) Then ent.EnglishDescription = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then ent.FrenchDescription = rdr.GetString(6)

            Return ent
        End Function

        Private Shared Function GetDataReader(sWhere As String, sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(sWhere As String, sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(sWhere As String, sOrderBy As String) As String
            Dim query As New StringBuilder(500)

            query.Append("SELECT ")

            ' Section is bracketed so it is read as a column name rather than a keyword.
            query.Append("Code, AccountType, SortOrder, [Section], CaisEligible, EnglishDescription, FrenchDescription ")
            query.Append("FROM AgriStability_Commodity")

            If Len(sWhere) > 0 Then query.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then query.Append(" ORDER BY " & sOrderBy)

            Return query.ToString()
        End Function
    End Class

#End Region

#Region "Bank_Rec_History DA"

    ''' <summary>
    ''' Reads Bank_Rec_History rows; BankRecHistoryNo at position 0 is both the lookup key and the
    ''' hashtable key.
    ''' </summary>
    Private Class iprvBankRecHistory

        Public Shared Function GetByKey(iBankRecHistoryNo As Integer) As iclsBankRecHistory
            Dim rdr As OleDbDataReader

            Dim query As New StringBuilder(500)
            Dim ent As iclsBankRecHistory = Nothing

            query.Append("SELECT * FROM Bank_Rec_History")
            query.Append(" WHERE ")
            query.Append("BankRecHistoryNo = " & iBankRecHistoryNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(query.ToString())

            If rdr.Read() Then
                ent = MapToObject(rdr)
            End If

            rdr.Close()

            Return ent
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim ent As iclsBankRecHistory
            Dim hash As Hashtable

            rdr = GetDataReader(sWhere, sOrderBy)

            hash = New Hashtable

            Do While rdr.Read()
                ent = MapToObject(rdr)

                ' The integer key is converted to text with the current culture, for example 15
                ' becomes "15", so lookups must use the same string form.
                hash.Add(rdr.GetInt32(0).ToString(), ent)
            Loop

            rdr.Close()

            Return hash
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(sWhere As String, sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim ent As iclsBankRecHistory
            Dim list As ArrayList

            rdr = GetDataReader(sWhere, sOrderBy)

            list = New ArrayList

            Do While rdr.Read()
                ent = MapToObject(rdr)

                list.Add(ent)
            Loop

            rdr.Close()

            Return list
        End Function

        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsBankRecHistory
            Dim ent As iclsBankRecHistory
            ent = New iclsBankRecHistory

            ' The amount columns are read with GetDecimal, so the database columns must hold a
            ' decimal-compatible type.
            If Not rdr.IsDBNull(0) Then ent.BankRecHistoryNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then ent.BankAcctNo = rdr.GetInt32(1)
            If Not rdr.IsDBNull(2) Then ent.BankDate = rdr.GetDateTime(2)
            If Not rdr.IsDBNull(3) Then ent.BankBal = rdr.GetDecimal(3)
            If Not rdr.IsDBNull(4) Then ent.AccountBal = rdr.GetDecimal(4)
            If Not rdr.IsDBNull(5) Then ent.Deposits = rdr.GetDecimal(5)
            If Not rdr.IsDBNull(6) Then ent.Withdrawals = rdr.GetDecimal(6)

            Return ent
        End Function

        Private Shared Function GetDataReader(sWhere As String, sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(sWhere As String, sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(sWhere As String, sOrderBy As String) As String
            Dim query As New StringBuilder(500)

            query.Append("SELECT ")

            query.Append("BankRecHistoryNo, BankAcctNo, BankDate, BankBal, AccountBal, Deposits, Withdrawals ")
            query.Append("FROM Bank_Rec_History")

            If Len(sWhere) > 0 Then query.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then query.Append(" ORDER BY " & sOrderBy)

            Return query.ToString()
        End Function
    End Class

#End Region

#Region "Bank_Rec_History_Detail DA"

    ''' <summary>
    ''' Reads Bank_Rec_History_Detail rows, which are identified by the pair BankRecHistoryNo and
    ''' TransactionDetailNo.
    ''' </summary>
    Private Class iprvBankRecHistoryDetail

        ''' <summary>
        ''' Both parts of the composite key are required; the WHERE joins them with AND so only the
        ''' exact pair matches.
        ''' </summary>
        Public Shared Function GetByKey(iBankRecHistoryNo As Integer, iTransactionDetailNo As Integer) As iclsBankRecHistoryDetail
            Dim rdr As OleDbDataReader

            Dim query As New StringBuilder(500)
            Dim ent As iclsBankRecHistoryDetail = Nothing

            query.Append("SELECT * FROM Bank_Rec_History_Detail")
            query.Append(" WHERE ")
            ' The trailing " AND " here is completed by the TransactionDetailNo condition appended
            ' next.
            query.Append("BankRecHistoryNo = " & iBankRecHistoryNo.ToString(glbCulture.AppNeutral) & " AND ")
            query.Append("TransactionDetailNo = " & iTransactionDetailNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(query.ToString())

            If rdr.Read() Then
                ent = MapToObject(rdr)
            End If

            rdr.Close()

            Return ent
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim ent As iclsBankRecHistoryDetail
            Dim hash As Hashtable

            rdr = GetDataReader(sWhere, sOrderBy)

            hash = New Hashtable

            Do While rdr.Read()
                ent = MapToObject(rdr)

                ' Builds a composite text key from both key columns joined by a comma; for history
                ' 7 and detail 3 the key is "7,3", so lookups must use the same order and
                ' separator.
                hash.Add(rdr.GetInt32(0).ToString() & "," & rdr.GetInt32(1).ToString(), ent)
            Loop

            rdr.Close()

            Return hash
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        ''' <summary>
        ''' Unlike the other GetArrayList methods, sOrderBy is optional and defaults to an empty
        ''' string, which leaves the ORDER BY out.
        ''' </summary>
        Public Shared Function GetArrayList(sWhere As String, Optional sOrderBy As String = "") As ArrayList
            Dim rdr As OleDbDataReader
            Dim ent As iclsBankRecHistoryDetail
            Dim list As ArrayList

            rdr = GetDataReader(sWhere, sOrderBy)

            list = New ArrayList

            Do While rdr.Read()
                ent = MapToObject(rdr)

                list.Add(ent)
            Loop

            rdr.Close()

            Return list
        End Function

        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsBankRecHistoryDetail
            Dim ent As iclsBankRecHistoryDetail
            ent = New iclsBankRecHistoryDetail

            If Not rdr.IsDBNull(0) Then ent.BankRecHistoryNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then ent.TransactionDetailNo = rdr.GetInt32(1)
            If Not rdr.IsDBNull(2) Then ent.TransactionNo = rdr.GetInt32(2)
            ' Position 3 is the bracketed [Date] column, stored in the DateFld property.
            If Not rdr.IsDBNull(3) Then ent.DateFld = rdr.GetDateTime(3)
            If Not rdr.IsDBNull(4) Then ent.Number = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then ent.Description = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then ent.Column = rdr.GetString(6)
            If Not rdr.IsDBNull(7) Then ent.Amount = rdr.GetDecimal(7)
            If Not rdr.IsDBNull(8) Then ent.ItemCleared = rdr.GetString(8)

            Return ent
        End Function

        Private Shared Function GetDataReader(sWhere As String, sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(sWhere As String, sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(sWhere As String, sOrderBy As String) As String
            Dim query As New StringBuilder(500)

            query.Append("SELECT ")

            ' Date, Number and Column are bracketed so they parse as column names rather than
            ' keywords.
            query.Append("BankRecHistoryNo, TransactionDetailNo, TransactionNo, [Date], [Number], Description, [Column], Amount, ItemCleared ")
            query.Append("FROM Bank_Rec_History_Detail")

            If Len(sWhere) > 0 Then query.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then query.Append(" ORDER BY " & sOrderBy)

            Return query.ToString()
        End Function
    End Class

#End Region

#Region "Bank_Rec_Info DA"

    ''' <summary>
    ''' Reads Bank_Rec_Info rows, one per bank account, keyed by BankAcctNo.
    ''' </summary>
    Private Class iprvBankRecInfo

        Public Shared Function GetByKey(iBankAcctNo As Integer) As iclsBankRecInfo
            Dim rdr As OleDbDataReader

            Dim query As New StringBuilder(500)
            Dim ent As iclsBankRecInfo = Nothing

            query.Append("SELECT * FROM Bank_Rec_Info")
            query.Append(" WHERE ")
            query.Append("BankAcctNo = " & iBankAcctNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(query.ToString())

            If rdr.Read() Then
                ent = MapToObject(rdr)
            End If

            rdr.Close()

            Return ent
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim ent As iclsBankRecInfo
            Dim hash As Hashtable

            rdr = GetDataReader(sWhere, sOrderBy)

            hash = New Hashtable

            Do While rdr.Read()
                ent = MapToObject(rdr)

                ' Keys by BankAcctNo as text, so each bank account appears at most once; a
                ' repeated number would make Add throw.
                hash.Add(rdr.GetInt32(0).ToString(), ent)
            Loop

            rdr.Close()

            Return hash
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(sWhere As String, sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim ent As iclsBankRecInfo
            Dim list As ArrayList

            rdr = GetDataReader(sWhere, sOrderBy)

            list = New ArrayList

            Do While rdr.Read()
                ent = MapToObject(rdr)

                list.Add(ent)
            Loop

            rdr.Close()

            Return list
        End Function

        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsBankRecInfo
            Dim ent As iclsBankRecInfo
            ent = New iclsBankRecInfo

            ' Only three columns are mapped, matching the three selected in GetSelectString.
            If Not rdr.IsDBNull(0) Then ent.BankAcctNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then ent.BankDate = rdr.GetDateTime(1)
            If Not rdr.IsDBNull(2) Then ent.BankBal = rdr.GetDecimal(2)

            Return ent
        End Function

        Private Shared Function GetDataReader(sWhere As String, sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(sWhere As String, sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(sWhere As String, sOrderBy As String) As String
            Dim query As New StringBuilder(500)

            query.Append("SELECT ")

            query.Append("BankAcctNo, BankDate, BankBal ")
            query.Append("FROM Bank_Rec_Info")

            If Len(sWhere) > 0 Then query.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then query.Append(" ORDER BY " & sOrderBy)

            Return query.ToString()
        End Function
    End Class

#End Region

#Region "Benchmarking DA"

    ''' <summary>
    ''' Reads the Benchmarking settings table, which is handled as a single settings row with no key
    ''' column.
    ''' </summary>
    Private Class iprvBenchmarking

        ''' <summary>
        ''' Takes no key: the query has no WHERE clause and only the first row returned is mapped,
        ''' or Nothing when the table is empty.
        ''' </summary>
        Public Shared Function GetByKey() As iclsBenchmarking
            Dim rdr As OleDbDataReader

            Dim query As New StringBuilder(500)
            Dim ent As iclsBenchmarking = Nothing

            query.Append("SELECT * FROM Benchmarking")

            rdr = mobjImportDatahelper.GetDataReader(query.ToString())

            If rdr.Read() Then
                ent = MapToObject(rdr)
            End If

            rdr.Close()

            Return ent
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim ent As iclsBenchmarking
            Dim hash As Hashtable

            rdr = GetDataReader(sWhere, sOrderBy)

            hash = New Hashtable

            Do While rdr.Read()
                ent = MapToObject(rdr)

                ' Every row gets the same key "0", so the hashtable can hold one row; a second row
                ' makes Hashtable.Add throw.
                hash.Add("0", ent)
            Loop

            rdr.Close()

            Return hash
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(sWhere As String, sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim ent As iclsBenchmarking
            Dim list As ArrayList

            rdr = GetDataReader(sWhere, sOrderBy)

            list = New ArrayList

            Do While rdr.Read()
                ent = MapToObject(rdr)

                list.Add(ent)
            Loop

            rdr.Close()

            Return list
        End Function

        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsBenchmarking
            Dim ent As iclsBenchmarking
            ent = New iclsBenchmarking

            If Not rdr.IsDBNull(0) Then ent.FinancialRatiosAccountingMethod = rdr.GetString(0)
            If Not rdr.IsDBNull(1) Then ent.FinancialRatiosBalanceSource = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then ent.FinancialRatiosEndDate = rdr.GetDateTime(2)
            If Not rdr.IsDBNull(3) Then ent.FinancialRatiosShowFiveYear = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then ent.ProductionUnitCostingReportType = rdr.GetString(4)
            If Not rdr.IsDBNull(5) Then ent.ProductionUnitCostingMethod = rdr.GetString(5)
            ' The quantity is read as a Double and converted with CDec, because the entity holds
            ' it as Decimal while the column is read as floating point.
            If Not rdr.IsDBNull(6) Then ent.ProductionUnitCostingQuantity = CDec(rdr.GetDouble(6))
            If Not rdr.IsDBNull(7) Then ent.ProductionUnitCostingQuantityLabel = rdr.GetString(7)
            If Not rdr.IsDBNull(8) Then ent.ProductionUnitCostingShowFiveYear = rdr.GetString(8)
            If Not rdr.IsDBNull(9) Then ent.AverageSalePriceStartDate = rdr.GetDateTime(9)
            If Not rdr.IsDBNull(10) Then ent.AverageSalePriceEndDate = rdr.GetDateTime(10)
            If Not rdr.IsDBNull(11) Then ent.AverageSalePriceShowZero = rdr.GetString(11)
            If Not rdr.IsDBNull(12) Then ent.AverageSalePriceShowFiveYear = rdr.GetString(12)
            If Not rdr.IsDBNull(13) Then ent.EfficiencyMeasuresCategory = rdr.GetInt32(13)
            If Not rdr.IsDBNull(14) Then ent.EfficiencyMeasuresShowFiveYear = rdr.GetString(14)
            If Not rdr.IsDBNull(15) Then ent.EfficiencyMeasuresAccountingMethod = rdr.GetString(15)
            If Not rdr.IsDBNull(16) Then ent.CostOfProductionCommodityId = rdr.GetInt32(16)
            ' Same Double-to-Decimal conversion as the unit-costing quantity, for the
            ' cost-of-production quantity at position 17.
            If Not rdr.IsDBNull(17) Then ent.CostOfProductionQuantity = CDec(rdr.GetDouble(17))
            If Not rdr.IsDBNull(18) Then ent.CostOfProductionCategory = rdr.GetInt32(18)
            If Not rdr.IsDBNull(19) Then ent.CostOfProductionShowFiveYear = rdr.GetString(19)
            If Not rdr.IsDBNull(20) Then ent.EfficiencyMeasuresShowChart = rdr.GetString(20)

            Return ent
        End Function

        Private Shared Function GetDataReader(sWhere As String, sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(sWhere As String, sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetSelectString(sWhere As String, sOrderBy As String) As String
            Dim query As New StringBuilder(500)

            query.Append("SELECT ")

            ' The order of these 21 columns fixes the ordinals 0 to 20 used in MapToObject; adding
            ' or moving a column means renumbering there.
            query.Append("FinancialRatiosAccountingMethod, FinancialRatiosBalanceSource, FinancialRatiosEndDate, FinancialRatiosShowFiveYear, ProductionUnitCostingReportType, ProductionUnitCostingMethod, ProductionUnitCostingQuantity, ProductionUnitCostingQuantityLabel, ProductionUnitCostingShowFiveYear, AverageSalePriceStartDate, AverageSalePriceEndDate, AverageSalePriceShowZero, AverageSalePriceShowFiveYear, EfficiencyMeasuresCategory, EfficiencyMeasuresShowFiveYear, EfficiencyMeasuresAccountingMethod, CostOfProductionCommodityId, CostOfProductionQuantity, CostOfProductionCategory, CostOfProductionShowFiveYear, EfficiencyMeasuresShowChart ")
            query.Append("FROM Benchmarking")

            If Len(sWhere) > 0 Then query.Append(" WHERE " & sWhere)
            If Len(sOrderBy) > 0 Then query.Append(" ORDER BY " & sOrderBy)

            Return query.ToString()
        End Function
    End Class

#End Region

#Region "Benefits DA"

    Partial Private Class iprvBenefits

        ''' <summary>
        ''' Looks up one Benefits row by BenefitNo and returns Nothing when none matches.
        ''' </summary>
        Public Shared Function GetByKey(iBenefitNo As Integer) As iclsBenefits
            Dim rdr As OleDbDataReader

            Dim query As New StringBuilder(500)
            Dim ent As iclsBenefits = Nothing

            query.Append("SELECT * FROM Benefits")
            query.Append(" WHERE ")
            query.Append("BenefitNo = " & iBenefitNo.ToString(glbCulture.AppNeutral))

            rdr = mobjImportDatahelper.GetDataReader(query.ToString())

            If rdr.Read() Then
                ent = MapToObject(rdr)
            End If

            rdr.Close()

            Return ent
        End Function

        Public Shared Function GetHashTableAll() As Hashtable
            Return GetHashTable("", "")
        End Function

        Public Shared Function GetHashTable(sWhere As String, sOrderBy As String) As Hashtable
            Dim rdr As OleDbDataReader
            Dim ent As iclsBenefits
            Dim hash As Hashtable

            rdr = GetDataReader(sWhere, sOrderBy)

            hash = New Hashtable

            Do While rdr.Read()
                ent = MapToObject(rdr)

                ' Keys by BenefitNo from position 0 as text, for example 3 becomes "3".
                hash.Add(rdr.GetInt32(0).ToString(), ent)
            Loop

            rdr.Close()

            Return hash
        End Function

        Public Shared Function GetArrayListAll() As ArrayList
            Return GetArrayList("", "")
        End Function

        Public Shared Function GetArrayList(sWhere As String, sOrderBy As String) As ArrayList
            Dim rdr As OleDbDataReader
            Dim ent As iclsBenefits
            Dim list As ArrayList

            rdr = GetDataReader(sWhere, sOrderBy)

            list = New ArrayList

            Do While rdr.Read()
                ent = MapToObject(rdr)

                list.Add(ent)
            Loop

            rdr.Close()

            Return list
        End Function

        Private Shared Function MapToObject(ByRef rdr As OleDbDataReader) As iclsBenefits
            Dim ent As iclsBenefits
            ent = New iclsBenefits

            ' Positions 0 to 7 must match the column order the SELECT produces; WCB is read as a
            ' Boolean and the rest as strings or integers.
            If Not rdr.IsDBNull(0) Then ent.BenefitNo = rdr.GetInt32(0)
            If Not rdr.IsDBNull(1) Then ent.Name = rdr.GetString(1)
            If Not rdr.IsDBNull(2) Then ent.TaxableCode = rdr.GetString(2)
            If Not rdr.IsDBNull(3) Then ent.T4BoxNo = rdr.GetString(3)
            If Not rdr.IsDBNull(4) Then ent.ExpenseAcctNo = rdr.GetInt32(4)
            If Not rdr.IsDBNull(5) Then ent.RL1BoxNo = rdr.GetString(5)
            If Not rdr.IsDBNull(6) Then ent.HSF = rdr.GetString(6)
            If Not rdr.IsDBNull(7) Then ent.WCB = rdr.GetBoolean(7)

            Return ent
        End Function

        ''' <summary>
        ''' Builds the SQL through this class's GetSelectString, with the same WHERE and ORDER BY
        ''' handling as the other table classes, and runs it through the shared helper.
        ''' </summary>
        Private Shared Function GetDataReader(sWhere As String, sOrderBy As String) As OleDbDataReader
            Return mobjImportDatahelper.GetDataReader(GetSelectString(sWhere, sOrderBy))
        End Function

        Private Shared Function GetDataSet(sWhere As String, sOrderBy As String) As DataSet
            Return mobjImportDatahelper.GetDataset(GetSelectString(sWhere, sOrderBy))
        End Function

    End Class

#End Region

End Class
End Namespace
