' Builds rows for the 2042 report by pairing period account balances with the T2042 codes assigned
' to income and expense accounts. GetReportData_T2042 takes the balances from mgrGXBalances and
' the account-to-code mapping from the data context, and returns one row per account found in
' both. SumT2042List then folds those rows into one total per account type, code and description.
' GetAccountsStringByID lists the account numbers tied to a single code.
Partial Friend Class utlRptLinq

#Region "Form 2042 Codes"

    ''' <summary>
    ''' Get report data for report 2042
    ''' </summary>
    Friend Shared Function GetReportData_T2042(ByVal dteStartDate As DateTime, ByVal dteEndDate As DateTime, ByVal isCash As Boolean) As List(Of clsLinqT2042)

        Dim lst As List(Of clsGXAccountBalance) = mgrGXBalances.GetAccountBalancesCash(dteStartDate, dteEndDate).Values.ToList
        Dim lstBalances = From b In lst
                          Where ((b.AccountNumber >= 400000 And b.AccountNumber <= 599999) And (b.ClassCode = "D" Or b.ClassCode = "S")) Select b
        Dim lst2 As List(Of clsLinqT2042)

        Using db = glbConnections.Connection.CreateDataContext
            ' Accounts without a matching T2042 code drop out of this inner join, and the numeric
            ' code is kept as text.
            lst2 = (From a In db.Accounts
                    Join t In db.T2042Codes On a.T2042CodeID Equals t.T2042CodeID
                    Where ((a.AccountNumber >= 400000 And a.AccountNumber <= 599999) And (a.ClassCode = "D" Or a.ClassCode = "S")) Select New clsLinqT2042 With {.AccountID = a.AccountID, .AccountNumber = a.AccountNumber, .Description = t.Description, .T2042CodeID = t.T2042CodeID, .T2042Code = t.Code.ToString, .AccountType = t.AccountType}).ToList
        End Using

        'Join information between balances and accounts
        Return (From b In lst
                Join t In lst2 On b.AccountID Equals t.AccountID
                Select New clsLinqT2042 With {
             .Balance = b.GetBalance(isCash) * If(t.AccountNumber >= 600000 And t.AccountNumber <= 799999, -1, 1),
            .AccountID = t.AccountID,
            .AccountNumber = t.AccountNumber,
            .Description = t.Description,
            .T2042CodeID = t.T2042CodeID,
             .T2042Code = t.T2042Code,
            .AccountType = t.AccountType}).ToList

    End Function


    ''' <summary>
    ''' Summarizes a T2042 list by account type, code and description
    ''' </summary>
    Friend Shared Function SumT2042List(ByVal lstData As List(Of clsLinqT2042)) As List(Of clsLinqT2042)

        ' Groups that net to zero are dropped, so balances of 150 and -150 give no row. Because
        ' T2042Code is a string, codes sort as text, which puts "100" before "20".
        Return (From l In lstData Group By l.AccountType, l.T2042Code, l.Description Into Group
                Select q = New clsLinqT2042 With {.Description = Description, .T2042Code = T2042Code, .AccountType = AccountType, .Balance = Group.Sum(Function(b) b.Balance)}
                Where q.Balance <> 0 Order By q.AccountType Descending, q.T2042Code).ToList

    End Function

#End Region


    ''' <summary>
    ''' Joins the number of every account linked to the given code into one comma-separated string.
    ''' The code text is converted with CInt before the query runs.
    ''' </summary>
    Friend Shared Function GetAccountsStringByID(ByVal strT2042Code As String) As String

        Dim str() As String
        Using db = glbConnections.Connection.CreateDataContext
            str = (From a In db.Accounts
                   Join t In db.T2042Codes On a.T2042CodeID Equals t.T2042CodeID
                   Where t.Code = CInt(strT2042Code) Select CStr(a.AccountNumber)).ToArray
        End Using

        Return String.Join(",", str)

    End Function

End Class
