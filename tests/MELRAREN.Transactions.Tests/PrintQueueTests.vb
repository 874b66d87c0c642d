''' <summary>
''' The print queues (job E1) as frmGXChequePrint runs them: the queued cheques
''' (mgrGXTransactions.GetCheques), each one's document as its GetCheque builds it through
''' frmChequePrintRptDlg and the cheque report, and the printed mark that drops it from the queue.
''' </summary>
Public Class PrintQueueTests

    ''' <summary>
    ''' A 120.00 cheque to a supplier entered with "print" ticked, and one without: only the first
    ''' is queued, its cheque prints the amount and the payee, and once marked printed the queue
    ''' is empty.
    ''' </summary>
    <Fact>
    Public Sub QueuedCheque_PrintsItsAmount_AndLeavesTheQueue()
        Using objFile As New NewDataFile
            Dim objSupplier As New clsGXContacts With {.CompanyName = "Feed Co", .ChequeDisplayName = "Feed Co", .IsActiveSupplier = True, .Language = "E"}
            Assert.True(mgrGXContacts.InsertContact(objSupplier), glbError.ErrorCode & " " & glbError.ErrorField)
            For Each blnPrint As Boolean In {True, False}
                EntryTests.Enter(New clsGXMemorizedTransactions With {.TransactionType = "W", .BankAccountID = EntryTests.Account(101000).AccountID, .PSAContactID = objSupplier.ContactID,
                                                                      .TransactionDate = New Date(2025, 4, 1), .Amount = 120D, .Reference = If(blnPrint, "7", "8"), .PrintChecked = blnPrint, .NameAndAddress = "Feed Co" & vbCrLf & "Box 1"},
                                 New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "E", .AccountID = EntryTests.Account(506000).AccountID, .Amount = 120D, .Total = 120D})
            Next
            Dim objCheque As clsGXTransactions = mgrGXTransactions.GetCheques(New Date(2025, 1, 1), New Date(2025, 12, 31), False).Single()

            Dim objPrefs As clsGXPreferences = mgrGXPreferences.Settings
            Dim dlg As New frmChequePrintRptDlg With {.PrinterName = objPrefs.GetChequePrinterOrDefault, .ChequeTemplate = mgrGXChequeTemplate.GetByKey(objPrefs.ChequeTemplateID),
                                                     .Transaction = objCheque, .ChequeNumber = objCheque.Reference}
            Dim strPaper As String = String.Join(vbLf, dlg.GetDocument().Pages.Cast(Of Object).Select(Function(p) p.ToString()))
            Assert.Contains("120.00", strPaper)
            Assert.Contains("Feed Co", strPaper)

            objCheque.HasBeenPrinted = True
            Assert.True(mgrGXTransactions.UpdateTransaction(objCheque, True), glbError.ErrorMessage)
            Assert.Empty(mgrGXTransactions.GetCheques(New Date(2025, 1, 1), New Date(2025, 12, 31), False))
        End Using
    End Sub

End Class
