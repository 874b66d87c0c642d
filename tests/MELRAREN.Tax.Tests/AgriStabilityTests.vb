Imports System.Reflection

''' <summary>
''' Inventory › AgriStability Supplementary: frmCAIS builds the crop schedule from the
''' year's inventory rows and saves the acres typed on it; Inventory › AgriStability Grades:
''' the commodity list over mgrGXAgriStabilityCommodities.
''' </summary>
Public Class AgriStabilityTests

    ''' <summary>
    ''' Every commodity the tests make is of the Crops type, the type the crop tab and the commodity
    ''' list are opened with here.
    ''' </summary>
    Private Shared Function NewCommodity(ByVal strCode As String, ByVal strDescription As String) As clsGXAgriStabilityCommodities
        Return New clsGXAgriStabilityCommodities With {.CommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Crops, .AgriStabilityCode = strCode, .Description = strDescription}
    End Function

    ''' <summary>500 bu of a commodity harvested into the grain inventory, on the crop tab and its printed schedule.</summary>
    <Fact>
    Public Sub CropScheduleShowsTheHarvestAndKeepsTheAcresPlanted()
        Using objFile As New NewDataFile
            Dim objWheat As clsGXAgriStabilityCommodities = NewCommodity("9001", "Test wheat")
            Assert.True(mgrGXAgriStabilityCommodities.InsertAgriStabilityCommodity(objWheat), glbError.ErrorMessage)
            ' Account 120000 is marked as a Crops commodity account before the harvest is recorded
            ' on it.
            Dim objGrain As clsGXAccounts = Account(120000)
            objGrain.AgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Crops
            Assert.True(mgrGXAccounts.UpdateAccount(objGrain), glbError.ErrorMessage)
            Dim objProcess As New mgrGXTransactionsProcess
            ' The harvest is an inventory line of type H on the grain account itself: 500 at 3
            ' each for a total of 1500, tied to the commodity.
            Assert.True(objProcess.ProcessTransaction(
                New clsGXMemorizedTransactions With {.BankAccountID = objGrain.AccountID, .TransactionDate = #8/15/2025#, .Description = "Harvest", .ScreenEnteredWith = "IN", .TransactionType = "I"},
                New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.AccountID = objGrain.AccountID, .Description = "Harvest",
                    .TransactionDetailType = "V", .InventoryTransactionType = "H", .Quantity = 500D, .Amount = 3D, .Total = 1500D, .AgriStabilityCommodityID = objWheat.AgriStabilityCommodityID}}, ""), glbError.ErrorMessage)
            Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorMessage)

            Using frm As New frmCAIS
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
                With frm.mfrmCaisCrop.cflxMain
                    ' One fixed header row plus the single commodity harvested.
                    Assert.Equal(2, .Rows.Count)
                    ' Columns 1, 2 and 6 hold the code, description and quantity produced; column
                    ' 4 is where the acres are typed.
                    Assert.Equal(("9001", "Test wheat", "500"), (CStr(.Item(1, 1)), CStr(.Item(1, 2)), CStr(.Item(1, 6))))
                    .Item(1, 4) = 250D
                    ' Writing the cell directly raises no edit event, so the private AfterEdit
                    ' handler is invoked by reflection for row 1, column 4, as a typed edit would.
                    GetType(frmCAISCrop).GetMethod("cflxMain_AfterEdit", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.mfrmCaisCrop, {Nothing, New C1.Win.C1FlexGrid.RowColEventArgs(1, 4)})
                End With
                ' Save is private as well; its result must be True once the acres are stored.
                Assert.True(CBool(GetType(frmCAIS).GetMethod("Save", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, Nothing)))
                ' Generate report: the schedule shows in the screen's viewer (an error message it shows is answered).
                Using tmr As New Timer With {.Interval = 50}
                    ' Any frmMessageAutoSize open during the report is given Cancel, which closes
                    ' a modal message so the generate call can return.
                    AddHandler tmr.Tick, Sub() Application.OpenForms.OfType(Of frmMessageAutoSize)().ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Cancel)
                    tmr.Start()
                    GetType(frmCAIS).GetMethod("btnGenerateReport_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {Nothing, EventArgs.Empty})
                End Using
                ' mrptv is the private viewer the screen filled; its document is read as text
                ' before the viewer is closed.
                Dim frmViewer As frmReportViewer = GetType(frmCAIS).GetProperty("mrptv", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
                Dim str As String = PaperText(frmViewer.Viewer1.Document)
                frmViewer.Close()
                ' The acres typed, 250, follow the commodity name and its bu unit on the schedule.
                Assert.Contains("Test wheat" & vbLf & "bu" & vbLf & "250", str)   ' acres planted
                ' 500 bu over 250 acres gives the yield of 2.
                Assert.Contains(vbLf & "2" & vbLf & "500", str)                  ' yield 2 bu an acre; 500 bu produced
            End Using
            ' The acres are read back through the manager for the current fiscal year, so the
            ' value is checked apart from the form.
            Assert.Equal(250D, mgrGXAgriStability.GetCAISCrop(objWheat.AgriStabilityCommodityID, mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearID).Acres)
        End Using
    End Sub

    <Fact>
    Public Sub CommodityListShowsTheCodesAddedAndEdited()
        Using objFile As New NewDataFile
            Dim obj As clsGXAgriStabilityCommodities = NewCommodity("9002", "Spelt")
            Assert.True(mgrGXAgriStabilityCommodities.InsertAgriStabilityCommodity(obj), glbError.ErrorMessage)
            obj.Description = "Spelt, organic"
            Assert.True(mgrGXAgriStabilityCommodities.UpdateAgriStabilityCommodity(obj), glbError.ErrorMessage)
            Using frm As New frmAgriStabilityCommodityList
                Assert.True(frm.InitializeForm(mgrGXStatic.genmAgriStabilityCommodityType.Crops), glbError.ErrorMessage)
                ' Row 0 is the header and is skipped; some data row must show the code with its
                ' edited description.
                Assert.Contains(Enumerable.Range(1, frm.flxMain.Rows.Count - 1), Function(r) CStr(frm.flxMain(r, frmAgriStabilityCommodityList.menmCols.Code)) = "9002" AndAlso CStr(frm.flxMain(r, frmAgriStabilityCommodityList.menmCols.Description)) = "Spelt, organic")
            End Using
        End Using
    End Sub

    ''' <summary>A second commodity of one type, code and description is refused; one in use is not deleted.</summary>
    <Fact>
    Public Sub DuplicateCommoditiesAndCommoditiesInUseAreRefused()
        Using objFile As New NewDataFile
            Dim obj As clsGXAgriStabilityCommodities = NewCommodity("9003", "Rye")
            Assert.True(mgrGXAgriStabilityCommodities.InsertAgriStabilityCommodity(obj), glbError.ErrorMessage)
            ' Same type, code and description again is refused as a duplicate.
            Assert.False(mgrGXAgriStabilityCommodities.InsertAgriStabilityCommodity(NewCommodity("9003", "Rye")))
            Assert.Equal(utlMsgBase.DatagenNew.UniqueUsedByAnotherRecord, glbError.ErrorCode)

            ' Acres planted on it for the year (the crop tab's save).
            mgrGXAgriStability.UpdateCAISCrop(New List(Of clsGXAgristabilityReportCrop) From {New clsGXAgristabilityReportCrop With {.AgristabilityCommodityId = obj.AgriStabilityCommodityID, .Acres = 40D}}, mgrGXFiscalYears.GetCurrentFiscalYear())
            ' The year's acres row refers to the commodity, so delete is refused and the record is
            ' still found by its key.
            Assert.False(mgrGXAgriStabilityCommodities.DeleteAgriStabilityCommodity(obj))
            Assert.Equal(utlMsgBase.DatagenNew.UsedByAnotherTable, glbError.ErrorCode)
            Assert.NotNull(mgrGXAgriStabilityCommodities.GetByKey(obj.AgriStabilityCommodityID))
        End Using
    End Sub

    ''' <summary>
    ''' Inventory › Inventory Adjustment first asks for the inventory account: Select on the
    ''' picker (as utlControlCmn.SelectAccount shows it) returns the highlighted account.
    ''' </summary>
    <Fact>
    Public Sub InventoryAccountPickerReturnsTheAccountChosenWithSelect()
        Using objFile As New NewDataFile
            Using frm As New frmGXAccountSelect
                ' Select is clicked as soon as the picker is shown, so it returns whichever row is
                ' highlighted first.
                AddHandler frm.Shown, Sub() frm.btnSelect.PerformClick()
                Assert.Equal(DialogResult.OK, frm.ShowDialog("V", mgrGXStatic.genmPostable.Postable))
                ' For inventory type V and postable accounts, the first highlighted account is
                ' 120000.
                Assert.Equal(120000, frm.Account.AccountNumber)
            End Using
        End Using
    End Sub

End Class
