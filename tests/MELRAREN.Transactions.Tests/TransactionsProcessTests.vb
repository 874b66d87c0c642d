<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' mgrGXTransactionsProcess as the opening balance and inventory screens join it:
''' the rows each builds, posted through mgrGXTransactions.InsertTransaction, and the errors the
''' build and the insert check.
''' </summary>
Public Class TransactionsProcessTests

    ''' <summary>
    ''' Callers read AccountID straight off the result, so every number passed here has to be in the
    ''' chart that a NewDataFile starts with.
    ''' </summary>
    Private Shared Function Account(ByVal intNumber As Integer) As clsGXAccounts
        Return mgrGXAccounts.GetAccountByAccountNumber(intNumber)
    End Function

    ''' <summary>The posted rows as "number column amount quantity", in row order.</summary>
    Private Shared Function Rows(ByVal strTransactionID As String) As String()
        ' Ordering by DetailRowOrder makes the array comparable element by element. The amount is
        ' printed with two decimals and the quantity with "0.###", so a row reads like "120000 D
        ' 50.00 0", and a 40-unit row ends in "40".
        Return mgrGXTransactions.GetDetailsListForTransactionID(strTransactionID).OrderBy(Function(x) x.DetailRowOrder) _
            .Select(Function(x) x.GetAccount().AccountNumber & " " & x.Column & " " & x.Amount.ToString("0.00") & " " & x.Quantity.ToString("0.###")).ToArray()
    End Function

    ''' <summary>The opening balances screen's save: the balances changed on the startup year's list.</summary>
    Friend Shared Function PostOpening(ByVal ParamArray arrBalances As Object()) As Boolean
        ' arrBalances comes in triples of account number, balance and quantity, so its length must
        ' be a multiple of 3. For example, (120000, 250, 100, 301000, 250, 0) edits two entries of
        ' this dictionary, which is keyed by AccountID. An account missing from the startup year's
        ' list makes the indexer throw rather than be skipped.
        Dim dic As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetOpeningBalances(mgrGXFiscalYears.GetStartupFiscalYear)
        For i As Integer = 0 To arrBalances.Length - 1 Step 3
            With dic(Account(CInt(arrBalances(i))).AccountID)
                .Balance = CDec(arrBalances(i + 1))
                .Quantity = CDec(arrBalances(i + 2))
            End With
        Next
        Dim objProcess As New mgrGXTransactionsProcess
        ' The build is asserted here, so a refusal that PostOpening returns as False, such as the
        ' out-of-balance case in ErrorPaths, has to come from InsertTransaction below.
        Assert.True(objProcess.ProcessOpeningBalances(dic, "", False, False), glbError.ErrorMessage)
        Return mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails, False)
    End Function

    ''' <summary>An inventory screen's transaction (type I, screen IN) on the inventory account.</summary>
    Private Shared Function Inventory(ByVal objProcess As mgrGXTransactionsProcess, ByVal objAccount As clsGXAccounts,
                                      ByVal ParamArray arrLines As clsGXMemorizedTransactionDetails()) As Boolean
        ' The inventory account doubles as the header's bank account. Each line is overwritten
        ' with that account, a description and detail type "V", so callers supply only amounts,
        ' quantity, total and InventoryTransactionType. The caller's line objects are changed in
        ' place.
        Dim objHeader As New clsGXMemorizedTransactions With {.BankAccountID = objAccount.AccountID, .TransactionDate = New Date(2025, 6, 1),
            .Description = "Inventory", .ScreenEnteredWith = "IN", .TransactionType = "I"}
        For Each objLine In arrLines
            objLine.AccountID = objAccount.AccountID
            objLine.Description = "Inventory"
            objLine.TransactionDetailType = "V"
        Next
        ' Only the build is done here. The caller keeps objProcess so it can insert GetHeader and
        ' GetDetails afterwards. The empty last argument enters the transaction as new rather than
        ' as a replacement of an existing ID.
        Return objProcess.ProcessTransaction(objHeader, arrLines.ToList(), "")
    End Function

    <Fact>
    Public Sub OpeningBalance_PostsEachChangeOnItsSide()
        Using objFile As New NewDataFile
            ' The 1000.00 on bank is balanced by 400.00 on 251000 plus 600.00 on 301000. The
            ' expected rows put the bank on D and the other two on C.
            Assert.True(PostOpening(101000, 1000D, 0D, 251000, 400D, 0D, 301000, 600D, 0D), glbError.ErrorMessage)

            ' PostOpening returns only a Boolean, so the posted entry is found as the last
            ' transaction.
            Dim objHeader As clsGXTransactions = mgrGXTransactions.GetLastTransaction()
            Assert.True(objHeader.IsOpeningBalance)
            Assert.Equal({"101000 D 1000.00 0", "251000 C 400.00 0", "301000 C 600.00 0"}, Rows(objHeader.TransactionID))
            ' Reading the startup year's list back shows the balance was stored as well as posted.
            Assert.Equal(1000D, mgrGXBalances.GetOpeningBalances(mgrGXFiscalYears.GetStartupFiscalYear)(Account(101000).AccountID).Balance)
        End Using
    End Sub

    <Fact>
    Public Sub InventoryValueAdjustmentAndTransfer_PostTheirRowsAndBalance()
        Using objFile As New NewDataFile
            Dim objGrain As clsGXAccounts = Account(120000)
            ' 250.00 over 100 units gives an average of 2.50 a unit before the revaluation.
            Assert.True(PostOpening(120000, 250D, 100D, 301000, 250D, 0D), glbError.ErrorMessage)

            ' Revalued from 2.50 to 3.00 a unit: the change goes to the grain inventory adjustment.
            Dim objProcess As New mgrGXTransactionsProcess
            ' 100 units at the new 3.00 are worth 300.00, which is 50.00 more than the 250.00 on
            ' hand. That 50.00 is the Total, and it is posted as a debit to grain and a credit to
            ' 430000.
            Assert.True(Inventory(objProcess, objGrain, New clsGXMemorizedTransactionDetails With {.Amount = 3D, .Total = 50D, .InventoryTransactionType = "V"}), glbError.ErrorMessage)
            Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails, False), glbError.ErrorMessage)
            Assert.Equal({"120000 D 50.00 0", "430000 C 50.00 0"}, Rows(objProcess.GetHeader.TransactionID))
            Assert.Equal(3D, mgrGXBalances.GetInventoryAccountBalance(objGrain.AccountID).AvgUnitValue)

            ' 40 units moved from one grade to another: the value stays, no adjustment row.
            objProcess = New mgrGXTransactionsProcess
            ' The two lines move 40 units out and 40 in at the same 3.00. They post as matching C
            ' and D rows of 0.01, so the balance stays at 300.00 and the quantity at 100.
            Assert.True(Inventory(objProcess, objGrain,
                                  New clsGXMemorizedTransactionDetails With {.SortOrder = 1, .Amount = 3D, .Quantity = -40D, .Total = -0.01D, .InventoryTransactionType = "O"},
                                  New clsGXMemorizedTransactionDetails With {.SortOrder = 2, .Amount = 3D, .Quantity = 40D, .Total = 0.01D, .InventoryTransactionType = "O"}), glbError.ErrorMessage)
            Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails, False), glbError.ErrorMessage)
            Assert.Equal({"120000 C 0.01 40", "120000 D 0.01 40"}, Rows(objProcess.GetHeader.TransactionID))
            With mgrGXBalances.GetInventoryAccountBalance(objGrain.AccountID)
                Assert.Equal((300D, 100D), (.Balance, .Quantity))
            End With
        End Using
    End Sub

    ''' <summary>
    ''' A GST return (the tax remittance screen's RecordReturn) after a deposit with 5.00 GST
    ''' collected and a cheque with 2.00 GST paid: the net 3.00 owing is a payable to the
    ''' government's contact, clearing both tax accounts.
    ''' </summary>
    <Fact>
    Public Sub GSTReturn_PostsTheNetOwingAsAPayable()
        Using objFile As New NewDataFile
            ' Each tuple is one entry. A deposit of 100.00 income plus 5.00 GST gives an amount of
            ' 105.00, and a cheque of 40.00 expense plus 2.00 GST gives 42.00.
            For Each objLine As (strType As String, strDetail As String, intAccount As Integer, decTotal As Decimal, decGST As Decimal) In {("D", "I", 441000, 100D, 5D), ("W", "E", 506000, 40D, 2D)}
                Dim objProcess As New mgrGXTransactionsProcess
                Assert.True(objProcess.ProcessTransaction(
                    New clsGXMemorizedTransactions With {.TransactionType = objLine.strType, .ScreenEnteredWith = "EN", .BankAccountID = Account(101000).AccountID,
                                                         .TransactionDate = New Date(2025, 3, 1), .Description = "Line", .Amount = objLine.decTotal + objLine.decGST},
                    New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.SortOrder = 1,
                        .TransactionDetailType = objLine.strDetail, .AccountID = Account(objLine.intAccount).AccountID, .Description = "Line",
                        .Amount = objLine.decTotal, .Total = objLine.decTotal, .GSTAmount = objLine.decGST, .GSTUsed = "Y"}}, ""), glbError.ErrorMessage)
                Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorMessage)
            Next

            ' The range from January to March takes in both entries dated 1 March.
            Dim objRemit As New mgrTaxRemit(mgrGXStatic.genmTaxRemittanceType.GST, "")
            objRemit.Params.StartDate = New Date(2025, 1, 1)
            objRemit.Params.EndDate = New Date(2025, 3, 31)
            Assert.True(objRemit.ProcessTaxData(), glbError.ErrorMessage)
            ' The contact the return is paid to is read from Params after ProcessTaxData has run.
            Assert.True(objRemit.RecordReturn(objRemit.Params.PaidContactID, ""), glbError.ErrorMessage)

            Dim objReturn As clsGXTransactions = mgrGXTransactions.GetLastTransaction()
            Assert.Equal(("P", "G", 3D), (objReturn.TransactionType, objReturn.RemittanceType, objReturn.Amount))
            ' The 5.00 collected is debited off 202000 and the 2.00 paid is credited off 112000.
            ' The difference of 3.00 is credited to the 201000 payable.
            Assert.Equal({"201000 C 3.00 0", "202000 D 5.00 0", "112000 C 2.00 0"}, Rows(objReturn.TransactionID))
            Dim dic As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances()
            ' Zero on both accounts shows the return cleared everything posted to them.
            Assert.Equal((0D, 0D), (dic(Account(202000).AccountID).Balance, dic(Account(112000).AccountID).Balance))
        End Using
    End Sub

    ''' <summary>
    ''' Refused: opening balances that do not balance, a net change without an offset account, an
    ''' unknown transaction type, and an inventory line with no adjustment account to take its
    ''' other side.
    ''' </summary>
    <Fact>
    Public Sub ErrorPaths_SetTheirErrorAndPostNothing()
        Using objFile As New NewDataFile
            ' Compared at the end of the test, an unchanged maximum audit number shows that none
            ' of the refused attempts below wrote anything.
            Dim intCount As Integer = mgrGXTransactions.GetMaxAuditNumber()

            ' The 1000.00 debit faces only 400.00 of credits, leaving 600.00 out of balance. The
            ' build passes and the insert refuses it.
            Assert.False(PostOpening(101000, 1000D, 0D, 251000, 400D, 0D))
            Assert.Equal(utlMsgBase.Transactions.ErGJOutofBalance, glbError.ErrorCode)

            Dim dic As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetOpeningBalances(mgrGXFiscalYears.GetStartupFiscalYear)
            dic(Account(101000).AccountID).Balance = 10D
            ' Unlike in PostOpening, here the build itself refuses the lone 10.00 change, given
            ' True as its last argument and an empty second argument.
            Assert.False(New mgrGXTransactionsProcess().ProcessOpeningBalances(dic, "", False, True))
            Assert.Equal(utlMsgBase.DatagenNew.ForeignKeyRequired, glbError.ErrorCode)

            ' The "?" type is refused with an empty detail list, so the type is checked without
            ' any lines.
            Assert.False(New mgrGXTransactionsProcess().ProcessTransaction(New clsGXMemorizedTransactions With {.TransactionType = "?"}, New List(Of clsGXMemorizedTransactionDetails), ""))
            Assert.Equal(utlMsgBase.DatagenNew.NotWithinEnumLimits, glbError.ErrorCode)

            ' The grain inventory without its adjustment account (written as an older file holds it:
            ' the account screen refuses it), in a chart that has none.
            Dim objGrain As clsGXAccounts = Account(120000)
            ' The change is written through prvGXAccounts.Update rather than
            ' mgrGXAccounts.UpdateAccount. Deleting 430000 next leaves no adjustment account in
            ' the chart.
            objGrain.InventoryAdjustmentAccountID = String.Empty
            prvGXAccounts.Update(objGrain)
            Assert.True(mgrGXAccounts.DeleteAccount(Account(430000)), glbError.ErrorCode & " " & glbError.ErrorField)
            ' This is the same revaluation that passed in the inventory test, now refused for want
            ' of the other side's account.
            Assert.False(Inventory(New mgrGXTransactionsProcess, objGrain, New clsGXMemorizedTransactionDetails With {.Amount = 3D, .Total = 50D, .InventoryTransactionType = "V"}))
            Assert.Equal(utlMsgBase.DatagenNew.ForeignKeyRequired, glbError.ErrorCode)

            Assert.Equal(intCount, mgrGXTransactions.GetMaxAuditNumber())
        End Using
    End Sub

    ''' <summary>
    ''' The trial allows mgrGXActivation.mcintTransactionLimit transactions; past it an insert is
    ''' refused until the program is activated.
    ''' </summary>
    <Fact>
    Public Sub TrialLimit_RefusesTheTransactionPastTheLimit_UntilActivated()
        Using objFile As New NewDataFile
            Dim objBank As clsGXAccounts = Account(101000)
            Dim objRetained As clsGXAccounts = Account(301000)
            ' Each call builds and inserts a new two-line journal on the bank and retained
            ' accounts, so every successful call adds one transaction toward the trial count.
            Dim PostJournal = Function() As Boolean
                                  Dim lst As List(Of clsGXTransactionDetails) = mgrGXTransactions.GetGeneralJournalDetails(1, objBank.AccountID, "Journal", 0D, 1D, 0D)
                                  lst.AddRange(mgrGXTransactions.GetGeneralJournalDetails(2, objRetained.AccountID, "Journal", 0D, 0D, 1D))
                                  Return mgrGXTransactions.InsertTransaction(mgrGXTransactions.GetGeneralJournalHeader(New Date(2025, 6, 1), "", "Journal", "", False), lst)
                              End Function
            Assert.Equal(mgrGXStatic.genmActivationMode.NotActivated, mgrGXActivation.ActivationMode)
            ' Exactly mcintTransactionLimit inserts succeed on a new file, and the next one is the
            ' first refused.
            For i As Integer = 1 To mgrGXActivation.mcintTransactionLimit
                Assert.True(PostJournal(), i & ": " & glbError.ErrorMessage)
            Next
            Assert.False(PostJournal())
            Assert.Equal(utlMsgBase.Application.ErDBOver50Transactions, glbError.ErrorCode)

            ' ActivationMode lives on the shared Activation object, so the Finally puts it back.
            ' Tests run one at a time under the assembly's CollectionBehavior, and later ones
            ' expect NotActivated.
            mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedClientMode
            Try
                Assert.True(PostJournal(), glbError.ErrorMessage)
            Finally
                mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated
            End Try
        End Using
    End Sub

End Class
