''' <summary>
''' A capital asset bought and sold inside a transaction: the asset as frmCapitalAssetEdit
''' builds it from the purchase line (checked by mgrGXCapitalAssets.CheckCapitalAssetForTransaction),
''' saved with its "C" line; the sale line ("F") on the asset frmGXCapitalAssetSelect lists.
''' </summary>
Public Class CapitalAssetTests

    ''' <summary>
    ''' A 30,000.00 tractor (class 8, machinery) bought by cheque is stored and linked to its line,
    ''' listed for sale, then sold for 12,000.00: sold, it is no longer listed; a second sale is
    ''' refused, and so is the reversal of its purchase (the history screen's check).
    ''' </summary>
    <Fact>
    Public Sub Tractor_BoughtAndSold_ThenNeitherSoldAgainNorItsPurchaseReversed()
        Using objFile As New NewDataFile
            Dim objMachinery As clsGXAccounts = EntryTests.Account(154000)
            Dim objTractor As New clsGXCapitalAssets With {.Description = "Tractor", .BusinessPercent = 100, .OriginalCost = 30000D, .AdjustedCost = 30000D,
                .PurchaseDate = New Date(2025, 3, 1), .CCAScheduleID = mgrGXCCASchedule.GetActiveListByClassNumber("8").Single().CCAScheduleID}
            Assert.True(mgrGXCapitalAssets.CheckCapitalAssetForTransaction(objTractor, "8", True), glbError.ErrorCode & " " & glbError.ErrorField)
            Dim strPurchase As String = EntryTests.Enter(New clsGXMemorizedTransactions With {.TransactionType = "W", .BankAccountID = EntryTests.Account(101000).AccountID, .TransactionDate = New Date(2025, 3, 1), .Amount = 30000D},
                                                         New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "C", .AccountID = objMachinery.AccountID, .Amount = 30000D, .Total = 30000D, .CapitalAsset = objTractor})

            Dim objListed As clsGXCapitalAssets = mgrGXCapitalAssets.GetAvailableForSaleByAccountID(objMachinery.AccountID).Single()
            Assert.Equal(("Tractor", 30000D), (objListed.Description, objListed.AdjustedCost))
            Assert.Equal(objListed.CapitalAssetID, mgrGXTransactions.GetDetailsListForTransactionID(strPurchase).Single(Function(x) x.TransactionDetailType = "C").CapitalAssetID)

            Dim Sale = Function() New clsGXMemorizedTransactions With {.TransactionType = "D", .BankAccountID = EntryTests.Account(101000).AccountID, .TransactionDate = New Date(2025, 9, 1), .Amount = 12000D}
            Dim SaleLine = Function() New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.SortOrder = 1, .Description = "Tractor",
                               .TransactionDetailType = "F", .AccountID = objMachinery.AccountID, .Amount = 12000D, .Total = 12000D, .CapitalAssetID = objListed.CapitalAssetID}}
            EntryTests.Enter(Sale(), SaleLine().ToArray())
            Assert.Equal(mgrGXStatic.genmCapitalAssetState.Sold, mgrGXCapitalAssets.GetState(objListed.CapitalAssetID))
            Assert.Empty(mgrGXCapitalAssets.GetAvailableForSaleByAccountID(objMachinery.AccountID))
            Assert.Equal(18000D, EntryTests.Balance(154000))

            Dim intAudit As Integer = mgrGXTransactions.GetMaxAuditNumber()
            Dim objProcess As New mgrGXTransactionsProcess
            Dim objHeader As clsGXMemorizedTransactions = Sale()
            objHeader.ScreenEnteredWith = "EN"
            objHeader.Description = "Tractor"
            Assert.True(objProcess.ProcessTransaction(objHeader, SaleLine(), ""), glbError.ErrorMessage)
            Assert.False(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails))
            Assert.Equal(utlMsgBase.CapitalAssets.ErCaAlreadySold, glbError.ErrorCode)

            Assert.False(mgrGXTransactions.CanReverseTransaction(strPurchase, False))
            Assert.Equal(utlMsgBase.Transactions.ErCantReversePurchaseWhenSold, glbError.ErrorCode)
            Assert.Equal(intAudit, mgrGXTransactions.GetMaxAuditNumber())
        End Using
    End Sub

    ''' <summary>
    ''' A tractor, worth 25,000.00 in June and sold in September, still counts at that market value
    ''' as at the end of June (the net worth's capital assets as at a past date).
    ''' </summary>
    <Fact>
    Public Sub Tractor_SoldLater_CountsAtItsMarketValueBeforeTheSale()
        Using objFile As New NewDataFile
            Dim objMachinery As clsGXAccounts = EntryTests.Account(154000)
            Dim objTractor As New clsGXCapitalAssets With {.Description = "Tractor", .BusinessPercent = 100, .OriginalCost = 30000D, .AdjustedCost = 30000D,
                .PurchaseDate = New Date(2025, 3, 1), .CCAScheduleID = mgrGXCCASchedule.GetActiveListByClassNumber("8").Single().CCAScheduleID}
            Assert.True(mgrGXCapitalAssets.CheckCapitalAssetForTransaction(objTractor, "8", True), glbError.ErrorCode & " " & glbError.ErrorField)
            EntryTests.Enter(New clsGXMemorizedTransactions With {.TransactionType = "W", .BankAccountID = EntryTests.Account(101000).AccountID, .TransactionDate = New Date(2025, 3, 1), .Amount = 30000D},
                             New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "C", .AccountID = objMachinery.AccountID, .Amount = 30000D, .Total = 30000D, .CapitalAsset = objTractor})
            Dim strAssetID As String = mgrGXCapitalAssets.GetAvailableForSaleByAccountID(objMachinery.AccountID).Single().CapitalAssetID
            Assert.True(mgrGXFairMarketValues.UpdateCapitalAssetFairMarketValuesList({New clsGXCapitalAssetFairMarketValues With {.CapitalAssetID = strAssetID, .Year = 2025, .Month = 6, .TotalValue = 25000D}}), glbError.ErrorMessage)
            EntryTests.Enter(New clsGXMemorizedTransactions With {.TransactionType = "D", .BankAccountID = EntryTests.Account(101000).AccountID, .TransactionDate = New Date(2025, 9, 1), .Amount = 12000D},
                             New clsGXMemorizedTransactionDetails With {.TransactionDetailType = "F", .AccountID = objMachinery.AccountID, .Amount = 12000D, .Total = 12000D, .CapitalAssetID = strAssetID})

            Assert.Equal({25000D}, prvGXCapitalAssets.GetFairMarketValues(New Date(2025, 6, 30)).Values)
            Assert.Empty(prvGXCapitalAssets.GetFairMarketValues(New Date(2025, 9, 30)))
        End Using
    End Sub

End Class
