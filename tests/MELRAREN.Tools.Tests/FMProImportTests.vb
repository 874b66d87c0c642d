Imports System.Data.SqlServerCe
Imports System.IO

''' <summary>
''' The Field Manager PRO import: frmFMPro reads the other program's file through mgrFMPro,
''' frmFMProSaleMap checks and saves the crop's sale map, mgrGXFMPROImport.CreateSale builds the
''' transaction the transaction form posts (through mgrGXTransactionsProcess), and the import is
''' recorded so the record is not offered again. The file is made from stubs/FMPro/FMProDesktop.sql.
''' </summary>
Public Class FMProImportTests
    Implements IDisposable

    Private ReadOnly mstrFMProFile As String = Path.Combine(Path.GetTempPath(), "MELRAREN.Tools.Tests." & Guid.NewGuid().ToString("N") & ".sdf")
    Private mstrDatabaseId As String
    Private mobjSale As clsFMProSales
    Private mobjCrop As clsFMProCrops
    Private mobjPreferences As clsFMProPreferences

    Public Sub New()
        Dim strConnect As String = "Data Source=" & mstrFMProFile
        Using objEngine As New SqlCeEngine(strConnect)
            objEngine.CreateDatabase()
        End Using
        Using cn As New SqlCeConnection(strConnect)
            cn.Open()
            Dim strScript As String = String.Join(vbLf, File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "FMProDesktop.sql")).Where(Function(x) Not x.StartsWith("--")))
            For Each strSql As String In strScript.Split({";" & vbLf}, StringSplitOptions.RemoveEmptyEntries)
                If strSql.Trim <> String.Empty Then
                    Using cmd As New SqlCeCommand(strSql.Trim.TrimEnd(";"c), cn)
                        cmd.ExecuteNonQuery()
                    End Using
                End If
            Next
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mgrFMPro.CloseConnection()
        If File.Exists(mstrFMProFile) Then File.Delete(mstrFMProFile)
    End Sub

    ''' <summary>
    ''' Reads the file as frmFMPro.GetData does, over the data file's fiscal years.
    ''' </summary>
    Private Sub ReadFMProFile()
        Assert.True(mgrFMPro.OpenConnection(mstrFMProFile, True))
        mstrDatabaseId = mgrFMPro.GetDatabaseId()
        Assert.True(mgrFMPro.GetVersion() >= glbConstants.cniFMProImportVersionMin)
        Dim dtmStart As Date = mgrGXFiscalYears.GetLeastRecentFiscalYear().FiscalYearBegin
        Dim dtmEnd As Date = mgrGXFiscalYears.GetMostRecentFiscalYear().FiscalYearEnd.AddDays(1).AddSeconds(-1)
        Assert.Equal(5000D, Assert.Single(mgrFMPro.GetHarvestsList(dtmStart, dtmEnd)).Amount)
        Assert.Equal(-50D, Assert.Single(mgrFMPro.GetAdjustmentsList(dtmStart, dtmEnd)).Amount)
        mobjSale = Assert.Single(mgrFMPro.GetSalesList(dtmStart, dtmEnd))
        mobjCrop = mgrFMPro.GetCropsDictionary()(mobjSale.CropID)
        mobjPreferences = mgrFMPro.GetPreferences()
    End Sub

    ''' <summary>
    ''' A deposit map naming an account for the crop's income, both named deductions, the named
    ''' rebate and the price adjustment.
    ''' </summary>
    Private Function NewMap() As clsGXFMPROImportSaleSettings
        Dim lstIncome As List(Of clsGXAccounts) = mgrGXAccounts.GetRptAcctNoListIncome().FindAll(Function(x) x.IsPostable)
        Dim lstExpense As List(Of clsGXAccounts) = mgrGXAccounts.GetRptAcctNoListExpense().FindAll(Function(x) x.IsPostable)
        Dim obj As New clsGXFMPROImportSaleSettings
        obj.FMPRODatabaseID = mstrDatabaseId
        obj.FMPROCropID = mobjCrop.CropID
        obj.TransactionType = mgrGXStatic.genmDocumentTypeFMPRO.Deposit
        obj.AccountID = lstIncome(0).AccountID
        obj.SaleDeduction1AccountID = lstExpense(0).AccountID
        obj.SaleDeduction2AccountID = lstExpense(1).AccountID
        obj.SaleRebate1AccountID = lstIncome(1).AccountID
        obj.InventoryAdjustmentAccountID = lstIncome(1).AccountID
        Return obj
    End Function

    <Fact>
    Public Sub SaleIsImportedOnceThroughItsMap()
        Using objFile As New NewDataFile
            ReadFMProFile()
            ' 1200 bu gross less 10 shrinkage and 15 dockage; 60 lb a bushel makes it 31.978 t.
            Assert.Equal(1175D, mobjSale.NetAmount())
            Dim objTonnes As clsFMProUnits = mgrFMPro.GetUnitByNameOrAbbreviation("T")
            Assert.Equal(31.978D, Math.Round(mgrFMPro.GetInventoryAmount(objTonnes.UnitID, New clsFMProInventoryAmounts With {
                .Amount = mobjSale.NetAmount(), .AmountUnitID = mobjSale.AmountUnitID, .CropID = mobjCrop.CropID, .HarvestWeight = mobjCrop.HarvestWeight,
                .HarvestWeightUnitID1 = mobjCrop.HarvestWeightUnitID1, .HarvestWeightUnitID2 = mobjCrop.HarvestWeightUnitID2}), 3))
            mgrFMPro.CloseConnection()

            Dim objMap As clsGXFMPROImportSaleSettings = NewMap()
            Dim intErr As Integer
            Assert.True(mgrGXFMPROImport.IsSaleMapValid(objMap, mobjSale, mobjPreferences, intErr), intErr & " " & glbError.ErrorMessage)
            Assert.True(mgrGXFMPROImport.InsertUpdateSaleMap(objMap), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
            Assert.Equal(objMap.AccountID, mgrGXFMPROImport.GetSaleMap(mstrDatabaseId, mobjCrop.CropID).AccountID)

            ' The transaction form posts the pack; the import is then recorded as frmFMPro.Save does.
            Dim objPack As mgrGXTransactionPack = mgrGXFMPROImport.CreateSale(mobjSale, mobjSale.NetAmount(), mobjCrop, objMap, mobjPreferences)
            ' As the transaction form hands its lines on: each line's amount is its total (no tax
            ' on crop sales). The price adjustment line is named from the program's message texts,
            ' which are not shipped here; it gets the name the form's line would show.
            objPack.Details.ForEach(Sub(x) x.Total = x.Amount)
            objPack.Details.Last().Description = "Price adjustment"
            Dim objProcess As New mgrGXTransactionsProcess
            Assert.True(objProcess.ProcessTransaction(objPack.Header, objPack.Details, String.Empty), glbError.ErrorCode & " " & glbError.ErrorMessage)
            Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader(), objProcess.GetDetails()), glbError.ErrorCode & " " & glbError.ErrorRow & " " & glbError.ExceptionMessage)
            ' A deduction is an expense: a debit on its account, as the entry screen balances it.
            Assert.Equal(58.75D, objProcess.GetDetails().Single(Function(x) x.AccountID = objMap.SaleDeduction1AccountID).Amount)
            Dim objRecord As New clsGXFMPROImportRecords With {.FMPRODatabaseID = mstrDatabaseId, .FMPRORecordType = "S",
                                                                .FMPRORowID = mobjSale.RowID, .TransactionID = objProcess.GetHeader().TransactionID}
            Assert.Equal(1, prvGXFMPROImportRecords.Insert(objRecord))

            ' 1175 bu at 7.50 less 0.05 and 0.40 deductions, plus 0.20 rebate and 0.10 adjustment.
            Dim objTrans As clsGXTransactions = mgrGXTransactions.GetByKey(objRecord.TransactionID)
            Assert.Equal(8636.25D, objTrans.Amount)
            Assert.Equal(5, objPack.Details.Count)
            Assert.True(mgrGXFMPROImport.GetRecordsDictionaryByDatabaseId(mstrDatabaseId).ContainsKey(mobjSale.LogKey(mstrDatabaseId)))
        End Using
    End Sub

    ''' <summary>The import's screen: a start date typed over the highlighted one replaces it, and the list keeps the file's records from that day on.</summary>
    <Fact>
    Public Sub ScreenListsTheRecordsFromAStartDateTypedOverTheShownOne()
        Using objFile As New NewDataFile, frm As New frmFMPro
            frm.Show()
            frm.filImport.AEValue = mstrFMProFile
            Assert.Equal(3, frm.agxFlxMain.agxRowCount)
            Dim txt As TextBox = frm.txtStartDate.Controls.OfType(Of TextBox)().Single()
            txt.Focus()
            txt.SelectAll()
            For Each chr As Char In "2025-09-01"   ' each key as the message loop hands it on: key down, then its character
                Dim msg As Message = Message.Create(txt.Handle, &H100, New IntPtr(If(chr = "-"c, &HBD, AscW(chr))), IntPtr.Zero)
                txt.PreProcessControlMessage(msg)
                msg = Message.Create(txt.Handle, &H102, New IntPtr(AscW(chr)), IntPtr.Zero)
                txt.WindowTarget.OnMessage(msg)
            Next
            frm.txtEndDate.Focus()
            Assert.Equal((#9/1/2025#, 2), (frm.txtStartDate.AEValue, frm.agxFlxMain.agxRowCount))
        End Using
    End Sub

    <Fact>
    Public Sub MapNeedsAnAccountForEachNamedPricedPart()
        Using objFile As New NewDataFile
            ReadFMProFile()
            Dim intErr As Integer
            Dim objMap As clsGXFMPROImportSaleSettings = NewMap()
            objMap.AccountID = String.Empty
            Assert.False(mgrGXFMPROImport.IsSaleMapValid(objMap, mobjSale, mobjPreferences, intErr))
            Assert.Equal(CInt(utlMsgBase.FMPro.ErRequiredCropAccount), intErr)

            objMap = NewMap()
            objMap.TransactionType = mgrGXStatic.genmDocumentTypeFMPRO.ReceivableCharge
            Assert.False(mgrGXFMPROImport.IsSaleMapValid(objMap, mobjSale, mobjPreferences, intErr))
            Assert.Equal(CInt(utlMsgBase.FMPro.ErRequiredCustomer), intErr)

            objMap = NewMap()
            objMap.SaleDeduction2AccountID = String.Empty
            Assert.False(mgrGXFMPROImport.IsSaleMapValid(objMap, mobjSale, mobjPreferences, intErr))
            Assert.Equal(CInt(utlMsgBase.FMPro.ErRequiredDeductionAccount), intErr)

            objMap = NewMap()
            objMap.SaleRebate1AccountID = String.Empty
            Assert.False(mgrGXFMPROImport.IsSaleMapValid(objMap, mobjSale, mobjPreferences, intErr))
            Assert.Equal(CInt(utlMsgBase.FMPro.ErRequiredRebateAccount), intErr)

            objMap = NewMap()
            objMap.InventoryAdjustmentAccountID = String.Empty
            Assert.False(mgrGXFMPROImport.IsSaleMapValid(objMap, mobjSale, mobjPreferences, intErr))
            Assert.Equal(CInt(utlMsgBase.FMPro.ErRequiredAdjustmentAccount), intErr)
            Assert.Empty(mgrGXFMPROImport.GetSalesListByDatabaseId(mstrDatabaseId))

            ' A deduction the file leaves unnamed needs no account: its price stays in the crop's
            ' income line, 1175 bu at 7.50 less 0.40.
            mobjPreferences.SaleDeduction2 = String.Empty
            objMap = NewMap()
            objMap.SaleDeduction2AccountID = String.Empty
            Assert.True(mgrGXFMPROImport.IsSaleMapValid(objMap, mobjSale, mobjPreferences, intErr), CStr(intErr))
            Dim objPack As mgrGXTransactionPack = mgrGXFMPROImport.CreateSale(mobjSale, mobjSale.NetAmount(), mobjCrop, objMap, mobjPreferences)
            Assert.Equal(4, objPack.Details.Count)
            Assert.Equal(8342.5D, objPack.Details(0).Amount)
            Assert.Equal(8636.25D, objPack.Header.Amount)

            ' A remembered file that is gone is refused quietly when the form loads.
            Assert.False(mgrFMPro.OpenConnection(mstrFMProFile & ".gone", True))
        End Using
    End Sub

End Class
