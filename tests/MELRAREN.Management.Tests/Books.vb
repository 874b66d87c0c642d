''' <summary>
''' Entries recorded as the General Journal records them, on the starter chart's accounts.
''' </summary>
Friend Module Books

    Public Function Acct(intNumber As Integer) As clsGXAccounts
        Return mgrGXAccounts.GetAccountByAccountNumber(intNumber)
    End Function

    ''' <summary>A two-line general journal entry: debit one account, credit the other (the quantity on the credit line).</summary>
    Public Function Journal(dtmDate As Date, intDebit As Integer, intCredit As Integer, decAmount As Decimal, Optional decQuantity As Decimal = 0) As clsGXTransactions
        Dim objT = mgrGXTransactions.GetGeneralJournalHeader(dtmDate, "R1", "Entry", "", False)
        Dim lst = mgrGXTransactions.GetGeneralJournalDetails(1, Acct(intDebit).AccountID, "Entry", 0, decAmount, 0)
        lst.AddRange(mgrGXTransactions.GetGeneralJournalDetails(2, Acct(intCredit).AccountID, "Entry", decQuantity, 0, decAmount))
        Assert.True(mgrGXTransactions.InsertTransaction(objT, lst), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        Return objT
    End Function

    ''' <summary>The text of each page of a report document, one a line.</summary>
    Public Function PaperText(objDocument As Object) As String
        Return String.Join(vbLf, CType(objDocument.Pages, IEnumerable).Cast(Of Object).Select(Function(p) p.ToString()))
    End Function

End Module
