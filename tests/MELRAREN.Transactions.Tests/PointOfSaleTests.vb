''' <summary>
''' A point-of-sale sale through frmTransactionPointOfSale as the FM Pro import fills it
''' (InitializeFormFMProSale), recorded by its MapToObjects and SaveData without showing it.
''' </summary>
Public Class PointOfSaleTests

    ''' <summary>
    ''' A paid sale on the next invoice number, one line a (account number, quantity, price); a line
    ''' on an account tied to inventory carries a sale grade as the inventory dialog gives it.
    ''' </summary>
    Private Shared Function SaleForm(ByVal ParamArray arrLines As Object()) As frmTransactionPointOfSale
        Dim objHeader As New clsGXMemorizedTransactions With {.TransactionType = "D", .ScreenEnteredWith = "PS", .IsCash = True,
            .PSAContactID = mgrGXPreferences.Settings.POSCashContactID, .Reference = CStr(mgrGXPreferences.Settings.NextInvoiceNumber),
            .TransactionDate = New Date(2025, 6, 1), .Description = "Sale"}
        Dim dic As New Dictionary(Of Integer, clsGXMemorizedTransactionDetails)
        For i As Integer = 0 To arrLines.Length - 1 Step 3
            Dim objAccount As clsGXAccounts = If(mgrGXAccounts.GetAccountByAccountNumber(CInt(arrLines(i))), New clsGXAccounts With {.AccountID = Guid.NewGuid().ToString()})
            Dim objLine As New clsGXMemorizedTransactionDetails With {.SortOrder = dic.Count + 1, .TransactionDetailType = "I",
                .AccountID = objAccount.AccountID, .Description = "Line", .Quantity = CDec(arrLines(i + 1)), .Amount = CDec(arrLines(i + 2)),
                .TaxCode = "N", .GSTUsed = objAccount.GSTUsed, .PSTUsed = objAccount.PSTUsed}
            If objAccount.InventoryAccountID <> String.Empty Then
                objLine.InventoryDetails = New clsGXInventoryDetails
                objLine.InventoryDetails.Details.Add(New clsGXInventoryDetail With {.InventoryTransactionType = "S"})
            End If
            dic.Add(objLine.SortOrder, objLine)
        Next
        Dim objPack As New mgrGXTransactionPack
        objPack.LoadPrefilled(objHeader, dic)
        Dim frm As New frmTransactionPointOfSale
        Assert.True(frm.InitializeFormFMProSale(objPack), glbError.ErrorMessage)
        Return frm
    End Function

    ''' <summary>
    ''' Custom work with GST, and grain sold out of inventory (100 bu on hand at 2.50): the grain
    ''' line takes its units out of the inventory at their average value, against the adjustment
    ''' account.
    ''' </summary>
    <Fact>
    Public Sub Sale_PostsItsInvoice_AndMovesTheInvoiceNumberOn()
        Using objFile As New NewDataFile
            Assert.True(TransactionsProcessTests.PostOpening(120000, 250D, 100D, 301000, 250D, 0D), glbError.ErrorMessage)
            Dim objGrainSales As clsGXAccounts = mgrGXAccounts.GetAccountByAccountNumber(401000)
            objGrainSales.InventoryAccountID = mgrGXAccounts.GetAccountByAccountNumber(120000).AccountID
            Assert.True(mgrGXAccounts.UpdateAccount(objGrainSales), glbError.ErrorMessage)

            Assert.Equal(1, mgrGXPreferences.Settings.NextInvoiceNumber)
            Using frm As frmTransactionPointOfSale = SaleForm(441000, 2D, 50D, 401000, 40D, 3D)
                Assert.True(frm.MapToObjects(), glbError.ErrorMessage)
                Assert.True(frm.SaveData(), glbError.ErrorMessage)

                Dim objSale As clsGXTransactions = mgrGXTransactions.GetByKey(frm.TransactionId)
                Assert.Equal(("PS", "D", "1", 225D), (objSale.ScreenEnteredWith, objSale.TransactionType, objSale.Reference, objSale.Amount))
                Assert.Equal({"101000 D 225.00 0", "441000 C 100.00 2", "401000 C 120.00 40", "120000 C 100.00 40", "430000 D 100.00 0", "202000 C 5.00 0"},
                             mgrGXTransactions.GetDetailsListForTransactionID(frm.TransactionId).OrderBy(Function(x) x.DetailRowOrder) _
                                .Select(Function(x) x.GetAccount().AccountNumber & " " & x.Column & " " & x.Amount.ToString("0.00") & " " & x.Quantity.ToString("0.###")).ToArray())
            End Using
            Assert.Equal(2, mgrGXPreferences.Settings.NextInvoiceNumber)
            With mgrGXBalances.GetInventoryAccountBalance(mgrGXAccounts.GetAccountByAccountNumber(120000).AccountID)
                Assert.Equal((150D, 60D), (.Balance, .Quantity))
            End With
        End Using
    End Sub

    ''' <summary>
    ''' A sale on account to a customer with an address, its invoice printed on saving: the
    ''' invoice (on the printer, CUPS-PDF) shows the customer's city line.
    ''' </summary>
    <Fact>
    Public Sub SaleOnAccount_PrintsTheCustomersCityLine()
        Using objFile As New NewDataFile
            Dim objCustomer As New clsGXContacts With {.CompanyName = "Hay Buyer", .ChequeDisplayName = "Hay Buyer", .Address1 = "12 Depot Road", .City = "Outlook", .Province = "SK", .PostalCode = "S0L 2N0",
                .IsActiveCustomer = True, .Language = "E", .CreditLimit = 1000D}
            Assert.True(mgrGXContacts.InsertContact(objCustomer), glbError.ErrorCode & " " & glbError.ErrorField)
            Using frm As frmTransactionPointOfSale = SaleForm(441000, 2D, 50D)
                frm.bizContact.AEValue = objCustomer.ContactID
                frm.optCharge.Checked = True
                frm.chkPrint.Checked = True
                Assert.True(frm.MapToObjects(), glbError.ErrorMessage)
                Assert.Contains("Outlook, SK S0L 2N0", PrintedPdf.TextOf(Sub() Assert.True(frm.SaveData(), glbError.ErrorMessage)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Sale_ALineWithAnAmountAndNoAccount_IsRefused()
        Using objFile As New NewDataFile
            Using frm As frmTransactionPointOfSale = SaleForm(441000, 1D, 10D, 999999, 1D, 20D)
                Assert.False(frm.MapToObjects())
                Assert.Equal((utlMsgBase.DatagenNew.ForeignKeyRequired, CInt(clsGXTransactionDetails.menmFields.AccountID)), (glbError.ErrorCode, glbError.ErrorField))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Sale_WithNoLines_IsRefused()
        Using objFile As New NewDataFile
            Using frm As frmTransactionPointOfSale = SaleForm()
                Assert.False(frm.MapToObjects())
                Assert.Equal(CInt(utlMsgBase.Transactions.ErNoTransGen), glbError.ErrorCode)
            End Using
        End Using
    End Sub

End Class
