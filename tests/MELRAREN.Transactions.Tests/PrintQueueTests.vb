''' <summary>
''' The print queues as frmGXChequePrint runs them: the queued cheques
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

    ''' <summary>
    ''' A queued cheque to a supplier with an address, its name and address the supplier's block as
    ''' the entry screen fills it (ShipTo): the stub's payee line, after the date, is the supplier's
    ''' name.
    ''' </summary>
    <Fact>
    Public Sub QueuedCheque_StubShowsThePayeesName()
        Using objFile As New NewDataFile
            Dim objSupplier As New clsGXContacts With {.CompanyName = "Feed Co", .ChequeDisplayName = "Feed Co", .Address1 = "12 Depot Road", .City = "Outlook", .Province = "SK", .PostalCode = "S0L 2N0",
                .IsActiveSupplier = True, .Language = "E"}
            Assert.True(mgrGXContacts.InsertContact(objSupplier), glbError.ErrorCode & " " & glbError.ErrorField)
            EntryTests.Enter(New clsGXMemorizedTransactions With {.TransactionType = "W", .BankAccountID = EntryTests.Account(101000).AccountID, .PSAContactID = objSupplier.ContactID,
                                                                  .TransactionDate = New Date(2025, 4, 1), .Amount = 120D, .Reference = "7", .PrintChecked = True, .NameAndAddress = objSupplier.ShipTo},
                             New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "E", .AccountID = EntryTests.Account(506000).AccountID, .Amount = 120D, .Total = 120D})
            Dim objCheque As clsGXTransactions = mgrGXTransactions.GetCheques(New Date(2025, 1, 1), New Date(2025, 12, 31), False).Single()
            Dim dlg As New frmChequePrintRptDlg With {.PrinterName = mgrGXPreferences.Settings.GetChequePrinterOrDefault, .Transaction = objCheque, .ChequeNumber = objCheque.Reference}
            Assert.Contains("01-04-2025" & vbLf & "Feed Co" & vbLf & "Memo", String.Join(vbLf, dlg.GetDocument().Pages.Cast(Of Object).Select(Function(p) p.ToString())))
        End Using
    End Sub

    ''' <summary>
    ''' A customer's 300.00 invoice in March and 100.00 paid on it in April: April's statement
    ''' (utlStatements, as frmGXStatementPrint builds it for each customer in its queue) carries
    ''' 300.00 forward, shows the payment and closes at 200.00.
    ''' </summary>
    <Fact>
    Public Sub CustomerStatement_CarriesTheBalanceForward_LessThePayment()
        Using objFile As New NewDataFile
            Dim objCustomer As New clsGXContacts With {.CompanyName = "Hay Buyer", .ChequeDisplayName = "Hay Buyer", .IsActiveCustomer = True, .Language = "E", .CreditLimit = 1000D}
            Assert.True(mgrGXContacts.InsertContact(objCustomer), glbError.ErrorCode & " " & glbError.ErrorField)
            EntryTests.Enter(New clsGXMemorizedTransactions With {.TransactionType = "R", .ContactID = objCustomer.ContactID, .TransactionDate = New Date(2025, 3, 10), .Amount = 300D, .Reference = "INV1"},
                             New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "I", .AccountID = EntryTests.Account(441000).AccountID, .Amount = 300D, .Total = 300D})
            Dim lstOpen As List(Of clsGXChargesAndPayments) = mgrGXChargesAndPayments.GetOpenReceivablesForContactID(objCustomer.ContactID)
            lstOpen.Single().NewPaymentAmount = 100D
            EntryTests.Enter(New clsGXMemorizedTransactions With {.TransactionType = "D", .BankAccountID = EntryTests.Account(101000).AccountID, .ContactID = objCustomer.ContactID, .TransactionDate = New Date(2025, 4, 5), .Amount = 100D},
                             New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "H", .AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID, .ContactID = objCustomer.ContactID, .Payments = lstOpen})

            Dim objQueued As clsGXContacts = mgrGXContacts.GetActiveListByContactType(mgrGXStatic.genmContactType.Customer).Single(Function(x) x.ContactID = objCustomer.ContactID)
            ' The queue's balances as at the statement's end date (frmGXStatementPrint's grid).
            mgrGXBalances.GetContactBalances(New Date(2025, 4, 30)).TryGetValue(objQueued.ContactID, objQueued.BalanceReport)
            Dim strPaper As String = String.Join(vbLf, utlStatements.GetDocument(objQueued, 1, New Date(2025, 4, 1), New Date(2025, 4, 30)).Pages.Cast(Of Object).Select(Function(p) p.ToString()))
            Assert.Contains("Hay Buyer" & vbCrLf & vbLf & "300" & vbLf & "2025-04-05" & vbLf & "INV1" & vbLf & "Entry" & vbLf & "(100.00)", strPaper)
            Assert.EndsWith(vbLf & "200", strPaper)
        End Using
    End Sub

    ''' <summary>
    ''' A customer's 1,050.00 invoice in the statement queue's range, ticked and previewed as Print
    ''' Preview does: the preview shows the charge and the balance.
    ''' </summary>
    <Fact>
    Public Sub StatementPreview_ShowsTheChargeAndTheBalance()
        Using objFile As New NewDataFile
            Dim objCustomer As New clsGXContacts With {.CompanyName = "Hay Buyer", .ChequeDisplayName = "Hay Buyer", .IsActiveCustomer = True, .Language = "E", .CreditLimit = 2000D}
            Assert.True(mgrGXContacts.InsertContact(objCustomer), glbError.ErrorCode & " " & glbError.ErrorField)
            EntryTests.Enter(New clsGXMemorizedTransactions With {.TransactionType = "R", .ContactID = objCustomer.ContactID, .TransactionDate = New Date(2025, 4, 10), .Amount = 1050D, .Reference = "INV1"},
                             New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "I", .AccountID = EntryTests.Account(441000).AccountID, .Amount = 1050D, .Total = 1050D})
            Dim strPaper As String = Nothing
            Using frm As New frmGXStatementPrint, tmr As New Timer With {.Interval = 50}
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
                frm.Show()
                For intRow As Integer = 1 To frm.flxMain.Rows.Count - 1
                    If CStr(frm.flxMain.Item(intRow, frmGXStatementPrint.meCols.iContactNo)) = objCustomer.ContactID Then frm.flxMain.SetCellCheck(intRow, frmGXStatementPrint.meCols.iSelected, C1.Win.C1FlexGrid.CheckEnum.Checked)
                Next
                AddHandler tmr.Tick, Sub()
                                         For Each frmView As frmReportViewer In Application.OpenForms.OfType(Of frmReportViewer)().Where(Function(f) f.Visible).ToList()
                                             strPaper = String.Join(vbLf, frmView.Viewer1.Document.Pages.Cast(Of Object).Select(Function(p) p.ToString()))
                                             frmView.Close()
                                         Next
                                     End Sub
                tmr.Start()
                frm.btnPreview.PerformClick()
            End Using
            Assert.Contains("INV1" & vbLf & "Entry" & vbLf & "1,050.00", strPaper)
            Assert.EndsWith(vbLf & "1050", strPaper)                  ' the balance
        End Using
    End Sub

    ''' <summary>
    ''' The statement message as Preferences saves it, three lines of 78 characters each ended by
    ''' a line break: the first statement layout prints the first line in its top box and the
    ''' second and third in the box below it.
    ''' </summary>
    <Fact>
    Public Sub StatementLayoutOnePrintsEachMessageLineOnce()
        Using objFile As New NewDataFile
            Dim objPrefs As clsGXPreferences = mgrGXPreferences.Settings
            objPrefs.StatementMessage = String.Concat({"Thank you", "Due in 30 days", "Call us"}.Select(Function(s) s.PadRight(78) & vbCrLf))
            Assert.True(mgrGXPreferences.UpdatePreferences(objPrefs), glbError.ErrorMessage)
            Dim rpt As New rptStatement01 With {.DataSource = New List(Of clsLinqStatement)}
            rpt.Run()
            Dim strPaper As String = String.Join(vbLf, rpt.Document.Pages.Cast(Of Object).Select(Function(p) p.ToString()))
            Assert.Contains("Thank you" & vbLf & "Due in 30 days" & vbCrLf & "Call us", strPaper)
        End Using
    End Sub

    ''' <summary>
    ''' A point-of-sale invoice of 2 x 50.00 custom work with 5.00 GST is queued; its invoice
    ''' (frmGXInvoicePrint's GetInvoice, on the template the preferences choose) prints the
    ''' 105.00 total; comments given to the dialog print on an invoice that has no notes.
    ''' </summary>
    <Fact>
    Public Sub QueuedInvoice_PrintsItsTotal()
        Using objFile As New NewDataFile
            Dim objProcess As New mgrGXTransactionsProcess
            Assert.True(objProcess.ProcessTransaction(New clsGXMemorizedTransactions With {.TransactionType = "D", .ScreenEnteredWith = "PS", .IsCash = True,
                .BankAccountID = EntryTests.Account(101000).AccountID, .PSAContactID = mgrGXPreferences.Settings.POSCashContactID, .Reference = "1",
                .TransactionDate = New Date(2025, 6, 1), .Description = "Sale", .Amount = 105D},
                New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.SortOrder = 1, .TransactionDetailType = "I",
                    .AccountID = EntryTests.Account(441000).AccountID, .Description = "Custom work", .Quantity = 2D, .Amount = 50D, .Total = 100D, .GSTAmount = 5D, .GSTUsed = "Y"}}, ""), glbError.ErrorMessage)
            Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorCode & " " & glbError.ErrorMessage)

            Dim objPrefs As clsGXPreferences = mgrGXPreferences.Settings
            Dim dlg As New frmInvoicePrintRptDlg With {.Transaction = mgrGXTransactions.GetInvoices(New Date(2025, 1, 1), New Date(2025, 12, 31), False).Single(),
                .NumberCopies = 1, .PrinterName = objPrefs.GetInvoicePrinterOrDefault, .InvoiceTemplate = objPrefs.InvoiceTemplate}
            Dim strPaper As String = String.Join(vbLf, dlg.GetDocument().Pages.Cast(Of Object).Select(Function(p) p.ToString()))
            Assert.Contains("Custom work", strPaper)
            Assert.EndsWith(vbLf & "$5.00" & vbLf & "$105.00", strPaper)
            dlg.Comments = "Thank you"
            Assert.Contains("Thank you", String.Join(vbLf, dlg.GetDocument().Pages.Cast(Of Object).Select(Function(p) p.ToString())))
        End Using
    End Sub

    ''' <summary>
    ''' Print Queued Cheques' Preferences button opens Preferences as a dialog on its cheque printing
    ''' page, and the features page (a form embedded in the tab) is enabled while the dialog is up.
    ''' </summary>
    <Fact>
    Public Sub ChequePrintPreferences_OpensOnTheChequePage_WithTheFeaturesEnabled()
        Using objFile As New NewDataFile, frm As New frmGXChequePrint
            Dim objPref As clsGXPreferences = mgrGXPreferences.Settings.Clone()
            objPref.ShowCheques = True      ' the optional feature that shows the cheque print queue
            Assert.True(mgrGXPreferences.UpdatePreferences(objPref), glbError.ErrorMessage)
            Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
            frm.Show()
            Dim objSeen As (Page As String, Enabled As Boolean)
            Using objPrefs As New FormAnswer(Of frmGXPreferences)(Sub(f)
                                                                      objSeen = (f.tabMain.SelectedTabPage.Name, f.pnlShowHide.Controls(0).Enabled)
                                                                      f.btnCancel.PerformClick()
                                                                  End Sub)
                frm.btnPreferences.PerformClick()
            End Using
            Assert.Equal(("tabCheques", True), objSeen)
        End Using
    End Sub

End Class
