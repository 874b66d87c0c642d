' Builds per-card charge, payment and balance totals for one card type over a date range.
' GetSortedList picks the SQL builder by type, runs the query through mobjImportDatahelper, and
' maps each row with MapToObject into an iclsCardFileBalance keyed by card number. Each builder
' returns CardNo, Charges, Payments and Balance in that order, which is the order MapToObject
' reads them. Passing 0 as the card number returns every card of that type.
Imports System.Text
Imports AEDB

Namespace AEDB
Partial Public Class AEImport
    Partial Private Class iprvCardFileBalance

        Public Shared Function GetSortedList(sType As String, dtMinDate As Date, dtMaxDate As Date) As SortedList
            Dim rdr As OleDb.OleDbDataReader
            Dim objBalance As iclsCardFileBalance
            Dim colSortedList As New SortedList
            Dim strSql As String

            strSql = String.Empty
            ' Only 'U', 'S' and 'R' choose a query; any other value leaves strSql empty.
            Select Case sType
                Case "U"
                    strSql = GetSqlCustomer(0, dtMinDate, dtMaxDate)

                Case "S"
                    strSql = GetSqlSupplier(0, dtMinDate, dtMaxDate)

                Case "R"
                    strSql = GetSqlPersonal(0, dtMinDate, dtMaxDate)

            End Select

            rdr = mobjImportDatahelper.GetDataReader(strSql)

            While rdr.Read()
                objBalance = MapToObject(rdr)
                ' Column 0 is CardNo. SortedList.Add throws if a card number repeats.
                colSortedList.Add(rdr.GetInt32(0).ToString, objBalance)
            End While

            rdr.Close()
            Return colSortedList


        End Function

        ''' <summary>
        ''' Reads the current row by position without advancing the reader. Null totals from cards
        ''' without transactions leave the default values.
        ''' </summary>
        Public Shared Function MapToObject(ByRef rdr As OleDb.OleDbDataReader) As iclsCardFileBalance

            'Purpose : Map database data to a new instance of object  
            Dim objTrans As New iclsCardFileBalance

            If Not rdr.IsDBNull(0) Then
                objTrans.CardNo = rdr.GetInt32(0)
            End If

            If Not rdr.IsDBNull(1) Then
                objTrans.Charges = rdr.GetDecimal(1)
            End If

            If Not rdr.IsDBNull(2) Then
                objTrans.Payments = rdr.GetDecimal(2)
            End If

            If Not rdr.IsDBNull(3) Then
                objTrans.Balance = rdr.GetDecimal(3)
            End If

            Return objTrans

        End Function

        ''' <summary>
        ''' A LEFT JOIN from Card_File keeps customers without transactions in range; their Charges,
        ''' Payments and Balance come back null.
        ''' </summary>
        Public Shared Function GetSqlCustomer(iCardNo As Integer, dtMinDate As Date, dtMaxDate As Date) As String

            Dim strSql As StringBuilder

            strSql = New StringBuilder(500)
            strSql.Append("SELECT ")
            strSql.Append("    Card_File.CardNo, ")
            strSql.Append("    Q1.Charges, ")
            strSql.Append("    Q1.Payments, ")
            strSql.Append("    (Q1.Charges - Q1.Payments) AS Balance ")
            strSql.Append("FROM ")
            strSql.Append("    Card_File LEFT JOIN ")
            strSql.Append("    ( ")
            strSql.Append("    SELECT ")
            strSql.Append("        Transactions_Details.AcctNo, ")
            ' Charges sum the Type 'G' amounts, negating credits. Payments sum the Type 'H'
            ' amounts, negating debits. For example, a G debit of 500 and an H credit of 200 give
            ' Charges 500, Payments 200 and Balance 300.
            strSql.Append("        Sum(Switch([Transactions_Details].[Type]='G', [Transactions_Details].[Amount],True,0)  ")
            strSql.Append("            * Switch([Column]='C',-1,True,1)) AS Charges, ")
            strSql.Append("        Sum(Switch([Transactions_Details].[Type]='H', [Transactions_Details].[Amount],True,0)  ")
            strSql.Append("            * Switch([Column]='D',-1,True,1)) AS Payments ")
            strSql.Append("    FROM ")
            strSql.Append("        Transactions_Details, ")
            strSql.Append("        Transactions ")
            strSql.Append("    WHERE ")
            strSql.Append("        (Transactions_Details.Type='G' OR Transactions_Details.Type='H') AND ")
            ' Formatting with the invariant culture keeps "/" as the separator in the Access
            ' #date# literal.
            strSql.Append("        Transactions.Date Between #" & dtMinDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "# And #" & dtMaxDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "# AND ")
            strSql.Append("        Transactions_Details.TransactionNo = Transactions.TransactionNo ")
            strSql.Append("    GROUP BY ")
            strSql.Append("        Transactions_Details.AcctNo ")
            strSql.Append("    ) AS Q1 ON Card_File.CardNo = Q1.AcctNo ")
            strSql.Append("WHERE ")
            strSql.Append("    Card_File.Type='U' ")
            ' The card-number filter is appended after the type filter, so both must hold.
            If iCardNo <> 0 Then
                strSql.Append("AND Card_File.CardNo=" & iCardNo)
            End If

            Return strSql.ToString

        End Function

        ''' <summary>
        ''' Mirrors GetSqlCustomer for suppliers, with Type 'X' as charges and 'Y' as payments and
        ''' the debit/credit signs reversed.
        ''' </summary>
        Public Shared Function GetSqlSupplier(iCardNo As Integer, dtMinDate As Date, dtMaxDate As Date) As String

            Dim strSql As StringBuilder

            strSql = New StringBuilder(500)
            strSql.Append("SELECT ")
            strSql.Append("    Card_File.CardNo, ")
            strSql.Append("    Q1.Charges, ")
            strSql.Append("    Q1.Payments, ")
            strSql.Append("    (Q1.Charges - Q1.Payments) AS Balance ")
            strSql.Append("FROM ")
            strSql.Append("    Card_File LEFT JOIN ")
            strSql.Append("    ( ")
            strSql.Append("    SELECT ")
            strSql.Append("        Transactions_Details.AcctNo, ")
            ' Supplier charges negate debits and payments negate credits. A Y debit of 150
            ' therefore counts as a payment of 150.
            strSql.Append("        Sum(Switch([Transactions_Details].[Type]='X', [Transactions_Details].[Amount],True,0)  ")
            strSql.Append("            * Switch([Column]='D',-1,True,1)) AS Charges, ")
            strSql.Append("        Sum(Switch([Transactions_Details].[Type]='Y', [Transactions_Details].[Amount],True,0)  ")
            strSql.Append("            * Switch([Column]='C',-1,True,1)) AS Payments ")
            strSql.Append("    FROM ")
            strSql.Append("        Transactions_Details, ")
            strSql.Append("        Transactions ")
            strSql.Append("    WHERE ")
            strSql.Append("        (Transactions_Details.Type='X' OR Transactions_Details.Type='Y') AND ")
            strSql.Append("        Transactions.Date Between #" & dtMinDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "# And #" & dtMaxDate.ToString("yyyy/MM/dd", Globalization.CultureInfo.InvariantCulture) & "# AND ")
            strSql.Append("        Transactions_Details.TransactionNo = Transactions.TransactionNo ")
            strSql.Append("    GROUP BY ")
            strSql.Append("        Transactions_Details.AcctNo ")
            strSql.Append("    ) AS Q1 ON Card_File.CardNo = Q1.AcctNo ")
            strSql.Append("WHERE ")
            strSql.Append("    Card_File.Type='S' ")
            If iCardNo <> 0 Then
                strSql.Append("AND Card_File.CardNo=" & iCardNo)
            End If

            Return strSql.ToString

        End Function

        ''' <summary>
        ''' Personal cards carry no totals. The dates are accepted for a uniform signature but never
        ''' used.
        ''' </summary>
        Public Shared Function GetSqlPersonal(iCardNo As Integer, dtMinDate As Date, dtMaxDate As Date) As String

            Dim strSql As StringBuilder

            strSql = New StringBuilder(500)
            strSql.Append("SELECT ")
            strSql.Append("    Card_File.CardNo, ")
            ' CCur zeros keep these columns readable by GetDecimal in MapToObject.
            strSql.Append("    CCur(0) AS Charges, ")
            strSql.Append("    CCur(0) AS Payments, ")
            strSql.Append("    CCur(0) AS Balance ")
            strSql.Append("FROM ")
            strSql.Append("    Card_File ")
            strSql.Append("WHERE ")
            strSql.Append("    Card_File.Type='R' ")
            If iCardNo <> 0 Then
                strSql.Append("AND Card_File.CardNo=" & iCardNo)
            End If

            Return strSql.ToString

        End Function

    End Class

End Class
End Namespace
