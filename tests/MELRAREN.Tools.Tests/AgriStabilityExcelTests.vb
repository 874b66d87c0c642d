Imports System.IO
Imports NPOI.HSSF.UserModel

''' <summary>
''' The AgriStability export to Excel (Saskatchewan): frmCAIS builds the crop figures of the
''' year through mgrGXAgriStability and frmCAISExport writes them with
''' mgrGXAgriStabilitySKExcel.Populate into a copy of the template beside the program.
''' </summary>
Public Class AgriStabilityExcelTests

    ''' <summary>
    ''' The template ships beside the program; the program here is the test runner.
    ''' </summary>
    Private Shared Sub InstallTemplate()
        Dim strTarget As String = Path.Combine(utlLocal.GetAgriStabilityTemplatePath(), mgrGXAgriStabilitySKExcel.mcstrTemplateFileName)
        If Not File.Exists(strTarget) Then
            Directory.CreateDirectory(Path.GetDirectoryName(strTarget))
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Support", "AgriStability", mgrGXAgriStabilitySKExcel.mcstrTemplateFileName), strTarget)
        End If
    End Sub

    <Fact>
    Public Sub WorkbookHoldsTheCropFiguresOfTheYear()
        InstallTemplate()
        Using objFile As New NewDataFile("SK")
            ' The worksheet (frmCAIS) of an SK file offers its Export button: the workbook can be written here.
            Using frm As New frmCAIS
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
                frm.Show()
                Assert.True(frm.btnExport.Visible)
                frm.Close()
            End Using
            ' A Saskatchewan crop commodity picked from the built-in list, the grain inventory
            ' account marked as crops, and 500 bu harvested into it (as the inventory quantity
            ' adjustment posts it).
            Dim objCommodity As clsGXAgriStabilityCommodities = mgrGXAgriStabilityCommodities.GetListBuiltIn("SK", mgrGXStatic.genmAgriStabilityCommodityType.Crops)(0)
            Assert.True(mgrGXAgriStabilityCommodities.InsertAgriStabilityCommodity(objCommodity), glbError.ErrorMessage)
            Dim objInventory As clsGXAccounts = prvGXAccounts.GetArrayListAll().Cast(Of clsGXAccounts).First(Function(x) x.AccountNumber = 120000)
            objInventory.AgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Crops
            Assert.True(mgrGXAccounts.UpdateAccount(objInventory), glbError.ErrorMessage)
            Dim objYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
            Dim objHeader As New clsGXMemorizedTransactions With {.BankAccountID = objInventory.AccountID, .Amount = 3000D, .TransactionDate = New Date(2025, 9, 1),
                                                                   .Description = "Harvest", .ScreenEnteredWith = "IN", .TransactionType = "I"}
            Dim objDetail As New clsGXMemorizedTransactionDetails With {.AccountID = objInventory.AccountID, .Amount = 6D, .Quantity = 500D, .Total = 3000D, .Description = "Harvest",
                                                                        .TransactionDetailType = "V", .InventoryTransactionType = mgrGXStatic.genmInventoryTransactionType.Production,
                                                                        .AgriStabilityCommodityID = objCommodity.AgriStabilityCommodityID}
            Dim objProcess As New mgrGXTransactionsProcess
            Assert.True(objProcess.ProcessTransaction(objHeader, New List(Of clsGXMemorizedTransactionDetails) From {objDetail}, String.Empty), glbError.ErrorMessage)
            Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader(), objProcess.GetDetails()), glbError.ErrorCode & " " & glbError.ExceptionMessage)

            ' frmCAIS.GetInvValuationData for the one commodity.
            Dim lstData As New List(Of clsGXAgristabilityReport)
            mgrGXAgriStability.LoadAgrstabilityReportList(lstData, objYear)
            mgrGXAgriStability.LoadAgristabilityReportListOther(lstData, objYear)
            Dim objCrop As New clsGXAgristabilityReportCrop
            lstData.ForEach(Sub(x) mgrGXAgriStability.FillReportFromCrop(x, objCrop, objYear))

            ' The export form offers a workbook named after the data file.
            Assert.Equal(Path.GetFileNameWithoutExtension(objFile.FileName) & " AgriStability.xls", Path.GetFileName(mgrGXAgriStabilitySKExcel.GetExportFileName()))
            Dim strFile As String = Path.Combine(Path.GetTempPath(), "MELRAREN.Tools.Tests." & Guid.NewGuid().ToString("N") & ".xls")
            Try
                Assert.True(mgrGXAgriStabilitySKExcel.Populate(strFile, objYear, True, New List(Of clsGXAgristabilityReportLive), New List(Of clsGXAgristabilityReportCrop) From {objCrop},
                                                              New List(Of clsGXAgristabilityReportInput), mgrGXAgriStability.GetRecievables(objYear, False), mgrGXAgriStability.GetPayables(objYear, False)),
                            glbError.ExceptionMessage)
                Dim wbk As HSSFWorkbook
                Using fs As New FileStream(strFile, FileMode.Open, FileAccess.Read)
                    wbk = New HSSFWorkbook(fs)
                End Using
                Dim objRow = wbk.GetSheet(mgrGXAgriStabilitySKExcel.mcstrSheetCrops).GetRow(1)
                Assert.Equal(objCommodity.AgriStabilityCode, objRow.GetCell(clsGXAgristabilityReportCrop.menmReportCrop.Code).StringCellValue)
                Assert.Equal(500.0, objRow.GetCell(clsGXAgristabilityReportCrop.menmReportCrop.Produced).NumericCellValue)
                Assert.Equal("SK", wbk.GetSheet(mgrGXAgriStabilitySKExcel.mcstrSheetInformation).GetRow(mgrGXAgriStabilitySKExcel.menmInformationRows.Province).GetCell(1).StringCellValue)

                ' A workbook that cannot be written is refused with the error kept.
                glbError.ClearError()
                Assert.False(mgrGXAgriStabilitySKExcel.Populate(Path.Combine(strFile & ".missing", "x.xls"), objYear, True, Nothing, Nothing, Nothing, Nothing, Nothing))
                Assert.NotEmpty(glbError.ExceptionMessage)
            Finally
                File.Delete(strFile)
            End Try
        End Using
    End Sub

End Class
