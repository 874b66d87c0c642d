' Builds Access SQL that totals transaction details over a date range and maps each result row
' into an iclsAccountBalance. Per-account balances, a receivables/payables roll-up of card
' transactions, and a single current-earnings figure each have their own SQL builder. The readers
' for these queries all pass every row through MapToObject. That method reads columns by position,
' so every query must return the same eight columns in the same order. Each reader opens its query
' through the shared mobjImportDatahelper and closes the reader after the last row.
Imports System.Text
Imports AEDB

Namespace AEDB
Partial Public Class AEImport

    Private Class iprvAccountBalance

        ''' <summary>
        ''' Same result as GetSortedList; the wrapper only names the date-range use.
        ''' </summary>
        Public Shared Function GetSortedListByDate(dtMinDate As Date, dtMaxDate As Date) As SortedList
            ' accrual basis
            Return GetSortedList(dtMinDate, dtMaxDate)

        End Function

        Public Shared Function GetSortedListAccrualARByDate(dtMinDate As Date, dtMaxDate As Date) As ArrayList
            Return GetArrayListAccrualAR(dtMinDate, dtMaxDate)
        End Function

        Public Shared Function GetCurrentEarningsByDate(dtMinDate As Date, dtMaxDate As Date) As iclsAccountBalance
            Return GetCurrentEarnings(dtMinDate, dtMaxDate)

        End Function

        ''' <summary>
        ''' Same result as GetByKey.
        ''' </summary>
        Public Shared Function GetByAcctNoAndDate(iAcctNo As Integer, dtMinDate As Date, dtMaxDate As Date) As iclsAccountBalance
            Return GetByKey(iAcctNo, dtMinDate, dtMaxDate)
        End Function

        ''' <summary>
        ''' Returns Nothing when the account has no row in Accounts; otherwise only the first row is
        ''' mapped.
        ''' </summary>
        Public Shared Function GetByKey(iAcctNo As Integer, dtMinDate As Date, dtMaxDate As Date) As iclsAccountBalance
            'Purpose : Return object populated by DataReader
            Dim objClass As iclsAccountBalance = Nothing
            Dim rdr As OleDb.OleDbDataReader
            Dim strSql As String

            strSql = GetAccrualSql(iAcctNo, dtMinDate, dtMaxDate)
            rdr = mobjImportDatahelper.GetDataReader(strSql)

            If rdr.Read() Then
                objClass = MapToObject(rdr)
            End If


            rdr.Close()
            Return objClass

        End Function

        ''' <summary>
        ''' Passing 0 as the account number leaves out the HAVING and WHERE filters, so every row
        ''' from Accounts comes back, including accounts with no transactions.
        ''' </summary>
        Public Shared Function GetSortedList(dtMinDate As Date, dtMaxDate As Date) As SortedList
            'Purpose : Return SortedList collection
            Dim rdr As OleDb.OleDbDataReader
            Dim o As iclsAccountBalance
            Dim colSortedList As New SortedList
            Dim colPayingAgents As New SortedList
            Dim strSql As String

            strSql = GetAccrualSql(0, dtMinDate, dtMaxDate)
            rdr = mobjImportDatahelper.GetDataReader(strSql)

            While rdr.Read()
                o = MapToObject(rdr)

                ' Column 0 is Accounts.AcctNo, used as a string key. SortedList orders string keys
                ' by string comparison and throws if a key is repeated.
                colSortedList.Add(rdr.GetInt32(0).ToString, o)

            End While

            rdr.Close()
            Return colSortedList

        End Function

        ''' <summary>
        ''' Returns at most two balances: one posted to the payables account and one to the
        ''' receivables account. The list is empty when no card transactions fall in the range.
        ''' </summary>
        Public Shared Function GetArrayListAccrualAR(dtMinDate As Date, dtMaxDate As Date) As ArrayList
            'Purpose : Return ArrayList collection
            Dim alAccounts As New ArrayList
            Dim rdr As OleDb.OleDbDataReader
            Dim o As iclsAccountBalance
            Dim strSql As String

            strSql = GetAccrualSqlAR(dtMinDate, dtMaxDate)
            rdr = mobjImportDatahelper.GetDataReader(strSql)

            While rdr.Read()
                o = MapToObject(rdr)
                alAccounts.Add(o)
            End While

            rdr.Close()
            Return alAccounts


        End Function

        ''' <summary>
        ''' Returns Nothing if the query yields no row.
        ''' </summary>
        Public Shared Function GetCurrentEarnings(dtMinDate As Date, dtMaxDate As Date) As iclsAccountBalance
            'Purpose : Return object populated by DataReader
            Dim objClass As iclsAccountBalance = Nothing
            Dim rdr As OleDb.OleDbDataReader
            Dim strSql As String

            strSql = GetAccrualSqlCurrentEarnings(dtMinDate, dtMaxDate)
            rdr = mobjImportDatahelper.GetDataReader(strSql)


            ' An aggregate query with no GROUP BY yields one row, so the loop keeps that single
            ' row.
            While rdr.Read()
                objClass = MapToObject(rdr)
            End While

            rdr.Close()
            Return objClass

        End Function

        ''' <summary>
        ''' Reads only the current row and does not advance the reader. Null columns leave the
        ''' object's default values in place, for example an account with no transactions in the
        ''' LEFT JOIN.
        ''' </summary>
        Public Shared Function MapToObject(ByRef rdr As OleDb.OleDbDataReader) As iclsAccountBalance

            'Purpose : Map database data to a new instance of object 

            Dim objClass As New iclsAccountBalance

            If Not rdr.IsDBNull(0) Then
                objClass.AcctNo = rdr.GetInt32(0)
            End If

            If Not rdr.IsDBNull(1) Then
                objClass.ClassCode = rdr.GetString(1)
            End If

            If Not rdr.IsDBNull(2) Then
                objClass.TypeCode = rdr.GetString(2)
            End If

            If Not rdr.IsDBNull(3) Then
                ' CInt over GetValue accepts either the table column or the literal 0 that the
                ' summary queries put in this position.
                objClass.CommodityID = CInt(rdr.GetValue(3))
            End If

            If Not rdr.IsDBNull(4) Then
                objClass.QuantityLabel = rdr.GetString(4)
            End If

            If Not rdr.IsDBNull(5) Then
                objClass.FairMarketValue = rdr.GetDecimal(5)
            End If

            If Not rdr.IsDBNull(6) Then
                ' Quantity comes back as a Double because the summary queries fill it with CDbl(0)
                ' and the sum of Quantity matches that type. It is then converted to Decimal.
                objClass.Quantity = CDec(rdr.GetDouble(6))
            End If

            If Not rdr.IsDBNull(7) Then
                objClass.Balance = rdr.GetDecimal(7)
            End If


            ' AccountCategory is read after AcctNo and the other fields have been set on the
            ' object.
            If objClass.AccountCategory = mgrGXStatic.genmAccountCategory.Assets Then
                'Category = Assets [1]
                If objClass.FairMarketValue = 0 Then
                    'No value set for Fair Market Value
                    '   --set NetWorth to Accrual Balance
                    objClass.NetWorthBalance = objClass.Balance
                Else
                    ' An asset with a fair market value and TypeCode "C" has a net worth of 0. For
                    ' example, FMV 5000 with TypeCode "C" gives 0, and with any other TypeCode
                    ' gives 5000.
                    If objClass.TypeCode = "C" Then
                        objClass.NetWorthBalance = 0
                    Else
                        objClass.NetWorthBalance = objClass.FairMarketValue
                    End If
                End If
            Else
                'Category = Liabilities, Equity [2]
                objClass.NetWorthBalance = objClass.Balance
            End If

            Return objClass

        End Function
        ''' <summary>
        ''' The inner query T1 sums quantity and amount per account. The outer query LEFT JOINs T1
        ''' to Accounts, so every account appears and accounts without transactions get null totals.
        ''' </summary>
        Public Shared Function GetAccrualSql(iAcctNo As Integer, dtMinDate As Date, dtMaxDate As Date) As String

            Dim strSql As StringBuilder = New StringBuilder(500)

            'Select statement for t1
            Dim strT1 As StringBuilder = New StringBuilder(500)
            strT1.Append("SELECT ")
            strT1.Append("    Transactions_Details.AcctNo, ")
            ' Sets the sign of each entry. For accounts 200000 to 499999, debits count -1 and
            ' credits +1; for all other accounts, credits count -1 and debits +1. For example,
            ' account 300000 with a credit of 100 and a debit of 40 sums to 60.
            strT1.Append("    Sum(Switch([Transactions_Details].[Column]= ")
            strT1.Append("          Switch((Transactions_Details.AcctNo Between 200000 And 499999),'D',True,'C'),-1,True,1) ")
            strT1.Append("            * [Transactions_Details].[Quantity]) AS QuantityCalcAmount, ")
            strT1.Append("    Sum(Switch([Transactions_Details].[Column]= ")
            strT1.Append("          Switch(((Transactions_Details.AcctNo Between 200000 And 499999)),'D',True,'C'),-1,True,1) ")
            strT1.Append("            * [Transactions_Details].[Amount]) AS BalanceCalcAmount ")
            strT1.Append("FROM ")
            strT1.Append("    Transactions_Details, ")
            strT1.Append("    Transactions ")
            strT1.Append("WHERE ")
            strT1.Append("    (((Transactions_Details.TransactionNo)=[Transactions].[TransactionNo]) AND ")
            ' The escaped slashes keep a literal "/" whatever the culture's date separator, giving
            ' the #yyyy/MM/dd# form for Access date literals.
            strT1.Append("    ((Transactions.Date) Between #" & Format(dtMinDate, "yyyy\/MM\/dd") & "# And #" & Format(dtMaxDate, "yyyy\/MM\/dd") & "#) AND ")
            ' Excludes rows flagged OpenBal='Y' unless their Type is 'O'. Type 'O' rows always
            ' pass this test.
            strT1.Append("    (([Transactions_Details].[Type]<>'O' AND ")
            strT1.Append("    [Transactions_Details].[OpenBal]='Y')=False) AND ")
            ' Only accounts up to 599999 are totalled here; higher numbers are handled as card
            ' accounts by GetAccrualSqlAR.
            strT1.Append("    ((Transactions_Details.AcctNo)<=599999)) ")
            strT1.Append("GROUP BY ")
            strT1.Append("    Transactions_Details.AcctNo ")
            If iAcctNo <> 0 Then
                strT1.Append("HAVING Transactions_Details.AcctNo=" & iAcctNo)
            End If

            'Select statement for Accrual Query
            strSql.Append("SELECT ")
            strSql.Append("    Accounts.AcctNo, ")
            strSql.Append("    Accounts.ClassCode, ")
            strSql.Append("    Accounts.TypeCode, ")
            strSql.Append("    Accounts.CommodityID, ")
            strSql.Append("    Accounts.QuantityLabel, ")
            strSql.Append("    Accounts.FairMarketValue, ")
            strSql.Append("    T1.QuantityCalcAmount, ")
            strSql.Append("    T1.BalanceCalcAmount ")
            strSql.Append("FROM ")
            strSql.Append("    Accounts LEFT JOIN (" & strT1.ToString & ") AS T1 ON Accounts.AcctNo = T1.AcctNo ")
            ' The filter is applied both inside T1 and on Accounts, so a single account returns at
            ' most one row.
            If iAcctNo <> 0 Then
                strSql.Append("WHERE Accounts.AcctNo=" & iAcctNo)
            End If

            Return strSql.ToString

        End Function

        ''' <summary>
        ''' Detail AcctNo values above 599999 are joined to Card_File.CardNo, so card numbers stand
        ''' in the account-number column of the details.
        ''' </summary>
        Public Shared Function GetAccrualSqlAR(dtMinDate As Date, dtMaxDate As Date) As String
            'Purpose : Provide a SQL string to inner join Card_File and transactions
            Dim strSql As StringBuilder = New StringBuilder(500)

            'Select statement for t1
            Dim strT1 As StringBuilder = New StringBuilder(500)
            strT1.Append("SELECT ")
            strT1.Append("    Transactions_Details.AcctNo, ")
            ' For card accounts, credits count -1 and debits +1 for every card type.
            strT1.Append("    Sum(Switch([Transactions_Details].[Column]='C',-1,True,1) ")
            strT1.Append("           * [Transactions_Details].[Amount]) AS BalanceCalcAmount ")
            strT1.Append(" FROM ")
            strT1.Append("    Transactions_Details, ")
            strT1.Append("    Transactions ")
            strT1.Append(" WHERE ")
            strT1.Append("    Transactions_Details.TransactionNo = Transactions.TransactionNo AND ")
            strT1.Append("    (Transactions.[Date] Between #" & Format(dtMinDate, "yyyy\/MM\/dd") & "# And #" & Format(dtMaxDate, "yyyy\/MM\/dd") & "#) AND ")
            strT1.Append("    (([Transactions_Details].[Type]<>'O' AND ")
            strT1.Append("    [Transactions_Details].[OpenBal]='Y')=False) AND ")
            strT1.Append("    Transactions_Details.AcctNo > 599999 ")
            strT1.Append("GROUP BY ")
            strT1.Append("    Transactions_Details.AcctNo ")

            'Select statement for Accrual Query
            strSql.Append("SELECT ")
            ' Maps the card type to a ledger account number taken from Mandatory_Info: 'S' goes to
            ' the payables account and 'U' to the receivables account.
            strSql.Append("    CLng(Switch(")
            strSql.Append("        Card_File.Type='S', ")
            strSql.Append("            (SELECT AccountsPayableAcct FROM Mandatory_Info),")
            strSql.Append("        Card_File.Type='U', ")
            strSql.Append("            (SELECT AccountsReceivableAcct FROM Mandatory_Info))) AS AcctNo, ")
            ' The placeholder columns keep the eight-column layout MapToObject expects. CCur and
            ' CDbl match the GetDecimal and GetDouble reads.
            strSql.Append("    '' AS ClassCode, ")
            strSql.Append("    '' AS TypeCode, ")
            strSql.Append("    0 AS CommodityID, ")
            strSql.Append("    '' AS QuantityLabel, ")
            strSql.Append("    CCur(0) AS FairMarketValue, ")
            strSql.Append("    CDbl(0) AS QuantityCalcAmount, ")
            ' Supplier totals are negated. A supplier card with a credit of 400 has a T1 total of
            ' -400, which becomes 400 on the payables row.
            strSql.Append("    Sum(T1.BalanceCalcAmount * Switch(Card_File.Type='S',-1,True,1)) AS BalanceCalcAmount ")
            strSql.Append("FROM ")
            strSql.Append("    Card_File INNER JOIN (" & strT1.ToString & ") AS T1 ON Card_File.CardNo = T1.AcctNo ")
            strSql.Append("WHERE ")
            strSql.Append("    Card_File.Type='S' OR Card_File.Type='U' ")
            strSql.Append("GROUP BY ")
            ' Grouping by type collapses all customer cards into one row and all supplier cards
            ' into another.
            strSql.Append("    Card_File.Type ")

            Return strSql.ToString

        End Function

        ''' <summary>
        ''' Totals accounts 400000 to 599999 into one row posted to the current-earnings account
        ''' from Mandatory_Info.
        ''' </summary>
        Public Shared Function GetAccrualSqlCurrentEarnings(dtMinDate As Date, dtMaxDate As Date) As String
            'Purpose : Provide SQL to compute current earnings
            Dim strSql As StringBuilder = New StringBuilder(500)

            'Select statement for Accrual Query
            strSql.Append("SELECT ")
            strSql.Append("    (SELECT CurrentEarningsAcct FROM Mandatory_Info) AS AcctNo, ")
            strSql.Append("    '' AS ClassCode, ")
            strSql.Append("    '' AS TypeCode, ")
            strSql.Append("    0 AS CommodityID, ")
            strSql.Append("    '' AS QuantityLabel, ")
            strSql.Append("    CCur(0) AS FairMarketValue, ")
            strSql.Append("    CDbl(0) AS QuantityCalcAmount, ")
            ' Accounts below 500000 count debits -1 and credits +1; accounts from 500000 count
            ' credits -1 and debits +1.
            strSql.Append("Sum(Switch([Transactions_Details].[Column]=Switch(((Transactions_Details.AcctNo<500000)),'D',True,'C'),-1,True,1) ")
            strSql.Append("     * [Transactions_Details].[Amount] ")
            ' Integer division by 100000 picks out the 5xxxxx accounts and flips their sign again.
            ' As a result, both ranges count credits as positive. A 4xxxxx credit of 1000 and a
            ' 5xxxxx debit of 300 give 700.
            strSql.Append("     * Switch(Transactions_Details.AcctNo\100000 =  5,-1,True,1)) AS BalanceCalcAmount ")
            strSql.Append("FROM ")
            strSql.Append("    Transactions_Details, ")
            strSql.Append("    Transactions ")
            strSql.Append("WHERE ")
            strSql.Append("    (((Transactions_Details.TransactionNo)=[Transactions].[TransactionNo]) AND ")
            strSql.Append("    ((Transactions.Date) Between #" & Format(dtMinDate, "yyyy\/MM\/dd") & "# AND #" & Format(dtMaxDate, "yyyy\/MM\/dd") & "#) AND ")
            strSql.Append("    (([Transactions_Details].[Type]<>'O' AND ")
            strSql.Append("    [Transactions_Details].[OpenBal]='Y')=False) AND ")
            strSql.Append("    ((Transactions_Details.AcctNo) Between 400000 And 599999)) ")

            Return strSql.ToString

        End Function

    End Class

End Class
End Namespace
