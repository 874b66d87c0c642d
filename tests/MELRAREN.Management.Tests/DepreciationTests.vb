''' <summary>
''' Management › Asset Depreciation: frmAssetDepreciation's schedules of the capital
''' assets through mgrGXCapitalAssets.GetDepToolArrayList* for all assets and by CCA class.
''' </summary>
Public Class DepreciationTests

    <Fact>
    Public Sub ScheduleOfEachMethodOverTheAssetsLife()
        Using objFile As New NewDataFile
            Dim objClass8 = mgrGXCCASchedule.GetDictionaryCCASchedulesAll().Values.First(Function(x) x.ClassNumber = "8")
            Dim objBaler As New clsGXCapitalAssets With {.CCAScheduleID = objClass8.CCAScheduleID, .Description = "Baler", .PurchaseDate = #1/1/2024#,
                                                        .OriginalCost = 10000D, .AdjustedCost = 10000D, .SalvageValue = 1000D, .AssetLife = 5, .ManagementDepreciationRate = 20D, .BusinessPercent = 100}
            Assert.True(mgrGXCapitalAssets.InsertCapitalAsset(objBaler), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
            ' An asset with no life is left out of the schedules.
            Dim objShed As New clsGXCapitalAssets With {.CCAScheduleID = objClass8.CCAScheduleID, .Description = "Shed", .PurchaseDate = #1/1/2024#,
                                                       .OriginalCost = 500D, .AdjustedCost = 500D, .BusinessPercent = 100}
            Assert.True(mgrGXCapitalAssets.InsertCapitalAsset(objShed), glbError.ErrorMessage & " " & glbError.ExceptionMessage)

            Dim intMin As Integer, intMax As Integer
            Dim objDep = mgrGXCapitalAssets.GetDepToolArrayListAll(intMin, intMax).Single()
            Assert.Equal("Baler", objDep.CapitalAsset.Description)
            Assert.Equal({2024, 2028}, {intMin, intMax})
            Dim lstDetail = objDep.Detail.Cast(Of clsGXCapitalAssetDepDetail).ToList()
            Dim objFirst = lstDetail(0), objSecond = lstDetail(1)
            ' Straight line (10,000 - 1,000) / 5; sum of the years' digits 9,000 x 5/15; declining
            ' balance 1.5 x 20% and double declining 2 x 20% of the balance left; the management
            ' rate 20% of the balance left.
            Assert.Equal({2024D, 1800D, 3000D, 3000D, 4000D, 2000D}, {CDec(objFirst.Year), objFirst.SL, Math.Round(objFirst.SOYD, 2), objFirst.DB, objFirst.DDB, objFirst.UD})
            Assert.Equal({2025D, 1800D, 2400D, 2100D, 2400D, 1600D}, {CDec(objSecond.Year), objSecond.SL, Math.Round(objSecond.SOYD, 2), objSecond.DB, objSecond.DDB, objSecond.UD})
            Assert.Equal(9000D, lstDetail.Sum(Function(x) x.SL))
            Assert.Equal(9000D, Math.Round(lstDetail.Sum(Function(x) x.SOYD), 2))

            Assert.Single(mgrGXCapitalAssets.GetDepToolArrayListByCCAClass("8", intMin, intMax))
            Assert.Empty(mgrGXCapitalAssets.GetDepToolArrayListByCCAClass("10", intMin, intMax))
            Assert.Equal({9999, 0}, {intMin, intMax})
        End Using
    End Sub

End Class
