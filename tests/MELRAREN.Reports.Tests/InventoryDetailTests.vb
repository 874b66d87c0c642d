''' <summary>
''' The detailed inventory manager (frmInventorySetup, frmInventoryDetailEdit) and the advanced
''' inventory detail (frmAdvancedInventoryDetailRptDlg), over the grain inventory account and an
''' AgriStability commodity "Test wheat".
''' </summary>
Public Class InventoryDetailTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile
    Private ReadOnly mobjGrain As clsGXAccounts = mgrGXAccounts.GetAccountByAccountNumber(120000)
    Private ReadOnly mobjWheat As New clsGXAgriStabilityCommodities With {.CommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Crops, .AgriStabilityCode = "9001", .Description = "Test wheat"}

    Public Sub New()
        Assert.True(mgrGXAgriStabilityCommodities.InsertAgriStabilityCommodity(mobjWheat), glbError.ErrorMessage)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    ''' <summary>An inventory adjustment of the grain account as the quantity adjustment screen makes it, at 3.00 a unit.</summary>
    Private Sub Adjust(dtmDate As Date, decQty As Decimal, strType As String, strCommodityID As String)
        Dim objProcess As New mgrGXTransactionsProcess
        Assert.True(objProcess.ProcessTransaction(
            New clsGXMemorizedTransactions With {.BankAccountID = mobjGrain.AccountID, .TransactionDate = dtmDate, .Description = strType, .ScreenEnteredWith = "IN", .TransactionType = "I"},
            New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.AccountID = mobjGrain.AccountID, .Description = strType,
                .TransactionDetailType = "V", .InventoryTransactionType = strType, .Quantity = decQty, .Amount = 3D, .Total = 3D * decQty, .AgriStabilityCommodityID = strCommodityID}}, ""), glbError.ErrorMessage)
        Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorMessage)
    End Sub

    ''' <summary>Runs subStep, cancelling each message box it shows (an error, a save prompt); returns how many it showed.</summary>
    Private Shared Function MessageBoxesDuring(subStep As Action) As Integer
        Dim intCount As Integer = 0
        Using tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     For Each frmMessage In Application.OpenForms.OfType(Of frmMessageAutoSize)().Where(Function(f) f.Visible).ToList()
                                         intCount += 1
                                         frmMessage.DialogResult = DialogResult.Cancel
                                     Next
                                 End Sub
            tmr.Start()
            subStep()
        End Using
        Return intCount
    End Function

    ''' <summary>
    ''' The manager gives the grain account the Crops type and a unit (OK saves them); its
    ''' harvest line, still without a commodity, warns until the details editor gives it one.
    ''' </summary>
    <Fact>
    Public Sub ManagerSavesTheTypeUnitAndEachLinesCommodity()
        Adjust(#8/15/2025#, 500D, "H", Nothing)
        Dim objRow As Object
        Using frm As New frmInventorySetup
            Assert.True(frm.InitializeForm())
            frm.Show()
            objRow = CType(frm.grdAccounts.DataSource, IEnumerable).Cast(Of Object)().First(Function(r) r.AccountID = mobjGrain.AccountID)
            objRow.AgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Crops
            objRow.QuantityLabel = "t"
            Assert.Equal(GARDENIA.AEGrid.menmRowStatus.Warning, objRow.RowStatus)
            Assert.Equal(0, MessageBoxesDuring(Sub() frm.btnOk.PerformClick()))
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        Dim objSaved = mgrGXAccounts.GetAccount(mobjGrain.AccountID)
        Assert.Equal(("t", CInt(mgrGXStatic.genmAgriStabilityCommodityType.Crops)), (objSaved.QuantityLabel, objSaved.AgriStabilityCommodityType))

        ' The details editor as the manager's Edit Inventory Details opens it.
        Using frm As New frmInventoryDetailEdit
            Assert.True(frm.InitializeForm(mobjGrain.AccountID))
            frm.Show()
            Dim objLine = CType(frm.grdAccounts.DataSource, IEnumerable).Cast(Of Object)().Single()
            objLine.AgriStabilityCommodityID = mobjWheat.AgriStabilityCommodityID
            Assert.Equal(0, MessageBoxesDuring(Sub()
                                                   frm.btnApply.PerformClick()
                                                   frm.Close()   ' with nothing left unsaved it asks nothing
                                               End Sub))
        End Using
        Assert.Equal(mobjWheat.AgriStabilityCommodityID, mgrGXTransactions.GetDetailsListByAccountIDAndFiscalYear(mobjGrain.AccountID, mgrGXFiscalYears.GetCurrentFiscalYear(), True).Single().AgriStabilityCommodityID)
        objRow.UpdateTransactions()
        Assert.Equal(GARDENIA.AEGrid.menmRowStatus.OK, objRow.RowStatus)
    End Sub

    ''' <summary>Hands a key to a control as its window gets it.</summary>
    Private Shared Sub Key(ctl As Control, enmKey As Keys)
        ctl.WindowTarget.OnMessage(Message.Create(ctl.Handle, &H100, New IntPtr(enmKey), IntPtr.Zero))
    End Sub

    ''' <summary>
    ''' A commodity type picked from a cell's drop-down is kept, and once that cell's editor has
    ''' closed, a click in the next modal loop (another row's cell, a menu) does not end on its drop-down.
    ''' </summary>
    <Fact>
    Public Sub ManagerTakesATypeFromTheCellsDropDown_AndTheNextClickGoesOn()
        Using frm As New frmInventorySetup
            Assert.True(frm.InitializeForm())
            frm.Show()
            Dim grd As DataGridView = frm.grdAccounts.Controls.OfType(Of DataGridView)().Single()
            Dim intCol As Integer = grd.Columns.Cast(Of DataGridViewColumn)().Single(Function(c) TypeOf c.Tag Is DevExpress.XtraGrid.Columns.GridColumn AndAlso c.Tag.FieldName = "AgriStabilityCommodityType").Index
            grd.CurrentCell = grd(intCol, 0)
            Key(grd, Keys.F2)
            Dim ed As DevExpress.XtraEditors.LookUpEdit = frm.grdAccounts.Controls.OfType(Of DevExpress.XtraEditors.LookUpEdit)().Single()
            ed.ShowPopup()
            Dim lv As ListView = CType(ed.PopupForm.Content, ListView)
            lv.Items(1).Selected = True
            Key(lv, Keys.Enter)
            grd.CurrentCell = grd(intCol + 1, 0)
            Using frmModal As New Form
                AddHandler frmModal.Shown, Sub()   ' a mouse press queued as the display queues it, then the close
                                               PostMessage(frmModal.Handle, &H201, IntPtr.Zero)
                                               frmModal.BeginInvoke(New Action(AddressOf frmModal.Close))
                                           End Sub
                frmModal.ShowDialog()
            End Using
            Dim objRow As Object = CType(frm.grdAccounts.DataSource, IEnumerable).Cast(Of Object)().First(Function(r) r.AccountID = mobjGrain.AccountID)
            Assert.Equal(mgrGXStatic.genmAgriStabilityCommodityType.Crops, CType(objRow.AgriStabilityCommodityType, mgrGXStatic.genmAgriStabilityCommodityType))
        End Using
    End Sub

    ''' <summary>
    ''' Advanced inventory detail: 500 harvested on 2025-08-15 and 200 sold on 2025-10-01, reported from 2025-09-01:
    ''' the commodity opens at 500, then the sale. With no account ticked there is no report.
    ''' </summary>
    <Fact>
    Public Sub AdvancedDetailRunsTheCommodityFromItsOpening()
        mobjGrain.AgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Crops
        Assert.True(mgrGXAccounts.UpdateAccount(mobjGrain), glbError.ErrorMessage)
        Adjust(#8/15/2025#, 500D, "H", mobjWheat.AgriStabilityCommodityID)
        Adjust(#10/1/2025#, -200D, "S", mobjWheat.AgriStabilityCommodityID)
        Dim dlg As New frmAdvancedInventoryDetailRptDlg
        Assert.True(dlg.InitializeForm())
        Assert.Equal(1, dlg.cflxAccounts.agxRowCount)
        Assert.False(dlg.GenerateGrid())
        Assert.Equal(CInt(utlMsgBase.Reports.ErRptSelect), glbError.ErrorCode)
        dlg.cflxAccounts.SetCellCheck(dlg.cflxAccounts.agxFirstRow, 1, C1.Win.C1FlexGrid.CheckEnum.Checked)
        dlg.agxDateRange.agxDateFrom = #9/1/2025#
        dlg.agxDateRange.agxDateTo = #12/31/2025#
        Assert.True(dlg.GenerateGrid(), glbError.ErrorMessage)
        ' One row a line: account, grade, type, abbreviation, audit number, date, description, quantity, ...
        Dim astrRows = GridText(dlg).Split(CChar(vbLf)).Select(Function(r) r.Split(CChar(vbTab))).ToArray()
        Assert.Equal(2, astrRows.Length)
        Assert.Equal({"Test wheat", "", "500"}, {astrRows(0)(1), astrRows(0)(5), astrRows(0)(7)})        ' the opening: the harvest before the range
        Assert.Equal({"Test wheat", "Sales", "-200"}, {astrRows(1)(1), astrRows(1)(2), astrRows(1)(7)})
    End Sub

    ''' <summary>The inventory manager rests on: only a postable inventory account takes a commodity type.</summary>
    <Fact>
    Public Sub OnlyInventoryAccountsTakeACommodityType()
        Dim objFuel As clsGXAccounts = mgrGXAccounts.GetAccountByAccountNumber(506000)
        objFuel.AgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Crops
        Assert.False(mgrGXAccounts.UpdateAccount(objFuel))
        Assert.Equal(CInt(utlMsgBase.DatagenNew.BusinessRuleValueInvalid), glbError.ErrorCode)
    End Sub

End Class
