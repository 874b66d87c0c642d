''' <summary>
''' Moving money between bank accounts: the entry screen's type B, the account the money
''' leaves on the header and a "B" line on the account it goes to, saved as EntryTests.Enter saves
''' it.
''' </summary>
Public Class TransferTests

    ''' <summary>
    ''' 500.00 from the bank to a savings account on a cheque to print: the line's account picker
    ''' (frmGXAccountSelect, given the header's account to leave out) offers only the savings
    ''' account; the money moves, the cheque is queued and the bank's next cheque number moves on.
    ''' </summary>
    <Fact>
    Public Sub Transfer_MovesTheMoney_AndQueuesItsCheque()
        Using objFile As New NewDataFile
            Dim objBank As clsGXAccounts = EntryTests.Account(101000)
            Dim objSavings As clsGXAccounts = objBank.Clone()
            objSavings.AccountID = ""
            objSavings.RowID = ""
            objSavings.AccountNumber = 102000
            objSavings.Description = "Savings"
            Assert.True(mgrGXAccounts.InsertAccount(objSavings), glbError.ErrorCode & " " & glbError.ErrorField)
            Assert.Equal({objSavings.AccountID}, mgrGXAccounts.GetActiveAccountsExclude("B", mgrGXStatic.genmPostable.UserPostable, objBank.AccountID).Select(Function(x) x.AccountID).ToArray())

            Dim strID As String = EntryTests.Enter(New clsGXMemorizedTransactions With {.TransactionType = "B", .BankAccountID = objBank.AccountID, .TransactionDate = New Date(2025, 5, 1),
                                                                                       .Amount = 500D, .Reference = "7", .PrintChecked = True, .NameAndAddress = "Test Farm"},
                                                   New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "B", .AccountID = objSavings.AccountID, .Amount = 500D, .Total = 500D})
            Assert.Equal((-500D, 500D), (EntryTests.Balance(101000), EntryTests.Balance(102000)))
            Assert.Equal(8, EntryTests.Account(101000).NextChequeNumber)
            Assert.Equal(strID, mgrGXTransactions.GetCheques(New Date(2025, 1, 1), New Date(2025, 12, 31), False).Single().TransactionID)
        End Using
    End Sub

End Class
