''' <summary>
''' Commodity quantities after a transaction, as the commodity detail screen records
''' them: the production line of a transaction read as clsTransactionCommoditiesBalance, its
''' quantity stored for a benchmarking commodity (mgrGXCommodities) and crop year.
''' </summary>
Public Class CommoditiesTests

    <Fact>
    Public Sub ProductionQuantity_IsReadBackByCropYear_AndMustMatchItsLine()
        Using objFile As New NewDataFile
            Dim objWheat As New clsGXCommodities With {.Description = "Wheat", .QuantityLabel = "bu"}
            Assert.True(mgrGXCommodities.InsertCommodity(objWheat), glbError.ErrorMessage)

            ' 100 bu on hand at 2.50, then 100 bu harvested at that value (the inventory quantity
            ' screen's transaction).
            Assert.True(TransactionsProcessTests.PostOpening(120000, 250D, 100D, 301000, 250D, 0D), glbError.ErrorMessage)
            Dim objGrain As clsGXAccounts = mgrGXAccounts.GetAccountByAccountNumber(120000)
            Dim objProcess As New mgrGXTransactionsProcess
            Assert.True(objProcess.ProcessTransaction(
                New clsGXMemorizedTransactions With {.BankAccountID = objGrain.AccountID, .TransactionDate = New Date(2025, 8, 15), .Description = "Harvest",
                                                     .ScreenEnteredWith = "IN", .TransactionType = "I", .Amount = 250D},
                New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {
                    .AccountID = objGrain.AccountID, .Description = "Harvest", .Amount = 2.5D, .Quantity = 100D, .Total = 250D, .TransactionDetailType = "V", .InventoryTransactionType = "H"}}, ""), glbError.ErrorMessage)
            Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails, False), glbError.ErrorMessage)

            Dim objLine As clsTransactionCommoditiesBalance = mgrGXCommoditiesProduction.GetBalanceDictionaryByTransactionID(objProcess.GetHeader.TransactionID).Values.Single()
            Assert.Equal(100D, objLine.Quantity)

            ' A quantity other than the line's is refused and nothing is stored.
            Assert.False(mgrGXCommoditiesProduction.InsertUpdateTCP(objLine, New clsGXTransactionCommoditiesProduction With {.CommodityID = objWheat.CommodityID, .CropYear = 2025, .Quantity = 90D}))
            Assert.Equal(CInt(utlMsgBase.Commodities.InventoryNotExactlyAllocated), glbError.ErrorCode)
            Assert.Equal(0D, mgrGXCommoditiesProduction.GetCommodityQuantity(objWheat.CommodityID, 2025))

            Assert.True(mgrGXCommoditiesProduction.InsertUpdateTCP(objLine, New clsGXTransactionCommoditiesProduction With {.CommodityID = objWheat.CommodityID, .CropYear = 2025, .Quantity = objLine.Quantity}), glbError.ErrorMessage)
            Assert.Equal(100D, mgrGXCommoditiesProduction.GetCommodityQuantity(objWheat.CommodityID, 2025))
            Assert.Equal(0D, mgrGXCommoditiesProduction.GetCommodityQuantity(objWheat.CommodityID, 2024))
            Assert.Equal({2025}, mgrGXCommodities.GetCropYearsAsListItems().Select(Function(x) x.ID).ToArray())

            ' A line carrying rows for two commodities is still read, once.
            Dim objBarley As New clsGXCommodities With {.Description = "Barley", .QuantityLabel = "bu"}
            Assert.True(mgrGXCommodities.InsertCommodity(objBarley), glbError.ErrorMessage)
            prvGXTransactionCommoditiesProduction.Insert(New clsGXTransactionCommoditiesProduction With {.TransactionDetailID = objLine.TransactionDetailID, .CommodityID = objBarley.CommodityID, .CropYear = 2025, .Quantity = objLine.Quantity})
            Assert.Equal(objLine.TransactionDetailID, mgrGXCommoditiesProduction.GetBalanceDictionaryByTransactionID(objProcess.GetHeader.TransactionID).Keys.Single())

            ' A commodity with quantities recorded cannot be deleted.
            Assert.False(mgrGXCommodities.DeleteCommodity(objWheat.CommodityID))
            Assert.Equal(utlMsgBase.DatagenNew.UsedByAnotherTable, glbError.ErrorCode)
            Assert.NotNull(mgrGXCommodities.GetByKey(objWheat.CommodityID))
        End Using
    End Sub

End Class
