''' <summary>
''' Receivables and payables, detail and aged, and sales analysis: a 300.00 charge dated 2025-03-10, 100.00
''' of it paid on 2025-04-05; as at 2025-05-31 the 200.00 left is 82 days old (the 61-90 bucket).
''' </summary>
Public Class ReceivablePayableTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh data file, disposed after the test.
    ''' </summary>
    Private ReadOnly mobjFile As New NewDataFile

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    ''' <summary>The entry screen's save of one header and its lines.</summary>
    Private Shared Sub Enter(objHeader As clsGXMemorizedTransactions, objLine As clsGXMemorizedTransactionDetails)
        ' The reports print "Entry" for both the charge and the payment, so every entry gets this
        ' description and sort order 1.
        objHeader.ScreenEnteredWith = "EN"
        objHeader.Description = "Entry"
        objLine.SortOrder = 1
        objLine.Description = "Entry"
        Dim objProcess As New mgrGXTransactionsProcess
        ' ProcessTransaction builds the header and details, and InsertTransaction saves them.
        Assert.True(objProcess.ProcessTransaction(objHeader, New List(Of clsGXMemorizedTransactionDetails) From {objLine}, ""), glbError.ErrorMessage)
        Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorCode & " " & glbError.ErrorMessage)
    End Sub

    ''' <summary>A contact charged 300.00 (type R income / P expense) and paid 100.00 of it.</summary>
    Private Shared Sub ChargeAndPartPay(blnCustomer As Boolean)
        ' Exactly one of the customer and supplier flags is set, so the contact shows in only one
        ' ledger.
        Dim objContact As New clsGXContacts With {.CompanyName = "Hay Buyer", .ChequeDisplayName = "Hay Buyer", .IsActiveCustomer = blnCustomer, .IsActiveSupplier = Not blnCustomer, .Language = "E"}
        Assert.True(mgrGXContacts.InsertContact(objContact), glbError.ErrorCode & " " & glbError.ErrorField)
        ' The charge is type R against income 441000 for a customer, or type P against expense
        ' 506000 for a supplier, at 300.00 with reference INV1, which the reports show.
        Enter(New clsGXMemorizedTransactions With {.TransactionType = If(blnCustomer, "R", "P"), .ContactID = objContact.ContactID, .TransactionDate = #3/10/2025#, .Amount = 300D, .Reference = "INV1"},
              New clsGXMemorizedTransactionDetails With {.TransactionDetailType = If(blnCustomer, "I", "E"), .AccountID = Acct(If(blnCustomer, "441000", "506000")), .Amount = 300D, .Total = 300D})
        ' Only the one charge is open, so Single takes it; any other count fails the test.
        Dim lstOpen = If(blnCustomer, mgrGXChargesAndPayments.GetOpenReceivablesForContactID(objContact.ContactID), mgrGXChargesAndPayments.GetOpenPayablesForContactID(objContact.ContactID))
        ' Paying 100.00 of the 300.00 charge leaves 200.00 open.
        lstOpen.Single().NewPaymentAmount = 100D
        ' The payment goes through bank 101000. For a customer its line is against the mandatory
        ' receivable account, for a supplier against 201000, and it carries the open item holding
        ' the 100.00.
        Enter(New clsGXMemorizedTransactions With {.TransactionType = If(blnCustomer, "D", "W"), .BankAccountID = Acct("101000"), .ContactID = objContact.ContactID, .TransactionDate = #4/5/2025#, .Amount = 100D},
              New clsGXMemorizedTransactionDetails With {.TransactionDetailType = If(blnCustomer, "H", "Y"), .AccountID = If(blnCustomer, mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID, Acct("201000")), .ContactID = objContact.ContactID, .Payments = lstOpen})
    End Sub

    <Fact>
    Public Sub ReceivablesShowThePartPaidChargeAndItsAge()
        ChargeAndPartPay(True)
        Dim dlg As New frmAccountsReceivableRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.optAllCustomers.Checked = True
        dlg.agxDateRange.agxDateFrom = #1/1/2025#
        ' As at 2025-05-31 the charge is 21 + 30 + 31 = 82 days old (rest of March, April, May),
        ' which puts it in the 61-90 bucket.
        dlg.agxDateRange.agxDateTo = #5/31/2025#
        dlg.optDetailed.Checked = True
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        ' The detailed lines show the charge at 300.00, then the payment of 100.00 leaving 200.00.
        Assert.Contains("INV1" & vbLf & "Entry" & vbLf & "300.00" & vbLf & "300.00" & vbLf & "2025-04-05" & vbLf & "Entry" & vbLf & "100.00" & vbLf & "200.00", PaperText(dlg))
        dlg.optAged.Checked = True
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Assert.Contains("Hay Buyer" & vbLf & "200.00" & vbLf & "0.00" & vbLf & "0.00" & vbLf & "200.00" & vbLf & "0.00", PaperText(dlg))   ' total, then 61-90 days
    End Sub

    <Fact>
    Public Sub SalesAnalysisListsTheChargeUnderItsCustomer()
        ChargeAndPartPay(True)
        ' IsPurchases is set before InitializeForm, which makes this a sales analysis.
        Dim dlg As New frmPurchasesSalesRptDlg With {.IsPurchases = False}
        Assert.True(dlg.InitializeForm())
        dlg.optAllContacts.Checked = True
        dlg.ctlDateRange.agxDateFrom = #1/1/2025#
        dlg.ctlDateRange.agxDateTo = #12/31/2025#
        Assert.True(dlg.GenerateGrid(), glbError.ErrorMessage)
        ' Account 441000 prints as 4410, and the line shows the whole 300 charge, not the 200.00
        ' left open.
        Assert.Contains("INV1" & vbTab & "4410" & vbTab & "Hay Buyer" & vbTab & "I" & vbTab & "Entry" & vbTab & "300", GridText(dlg))
    End Sub

    <Fact>
    Public Sub PayablesShowThePartPaidBillAndItsAge()
        ' Passing False makes the contact a supplier, which gives a type P bill and a W payment.
        ChargeAndPartPay(False)
        Dim dlg As New frmAccountsPayableRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.optAllSuppliers.Checked = True
        dlg.agxDateRange.agxDateFrom = #1/1/2025#
        dlg.agxDateRange.agxDateTo = #5/31/2025#
        dlg.optDetailed.Checked = True
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        ' Payables show the same figures as receivables because both sides enter the same amounts
        ' and dates.
        Assert.Contains("INV1" & vbLf & "Entry" & vbLf & "300.00" & vbLf & "300.00" & vbLf & "2025-04-05" & vbLf & "Entry" & vbLf & "100.00" & vbLf & "200.00", PaperText(dlg))
        dlg.optAged.Checked = True
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Assert.Contains("Hay Buyer" & vbLf & "200.00" & vbLf & "0.00" & vbLf & "0.00" & vbLf & "200.00" & vbLf & "0.00", PaperText(dlg))   ' total, then 61-90 days
    End Sub

End Class
