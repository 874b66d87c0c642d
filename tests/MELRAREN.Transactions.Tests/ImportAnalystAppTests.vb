Imports System.Net

''' <summary>
''' Transactions from the mobile app as frmAnalystAppGetData brings them: downloaded by
''' AgExpert.Cloud from the cloud service stand-in (stubs/CloudService, started here on loopback),
''' imported by utlImportAnalystApp into the AppTransactions table, then cleared in the cloud. The
''' activation, e-mail and service plan gates of frmAnalystAppImport come before this and are not
''' passed here.
''' </summary>
Public Class ImportAnalystAppTests

    Private Const mcstrUser As String = "farmer@farm.test", mcstrPassword As String = "p&ss w"
    Private Shared ReadOnly mobjCloud As CloudService.CloudServer = StartCloud()

    Private Shared Function StartCloud() As CloudService.CloudServer
        Dim objListener As New Sockets.TcpListener(IPAddress.Loopback, 0)
        objListener.Start()
        Dim strUrl As String = "http://127.0.0.1:" & DirectCast(objListener.LocalEndpoint, IPEndPoint).Port & "/cloudas/rplus"
        objListener.Stop()
        Dim obj As New CloudService.CloudServer(strUrl)
        obj.AddUser(mcstrUser, mcstrPassword)
        obj.Start()
        ' Read by AgExpert.Cloud on its first use.
        Environment.SetEnvironmentVariable("AGEXPERT_CLOUDSERVICE_URL", strUrl)
        Return obj
    End Function

    Private Shared Function AppDocument(ByVal ParamArray arrTransactions As agx.Transaction()) As String
        Return New agx.Analyst With {.Version = New agx.Version With {.Database = "201401"}, .Transaction = arrTransactions}.Serialize()
    End Function

    <Fact>
    Public Sub Import_BringsTheCloudTransactionsInOnce_AndClearsThemThere()
        Using objFile As New NewDataFile
            mobjCloud.Store(mcstrUser, "YOUR_FARM_ID", AppDocument(
                New agx.Transaction With {.RowID = Guid.NewGuid().ToString(), .TransactionType = agx.TransactionTypeEnum.Income,
                                          .TransactionDate = New Date(2025, 5, 1, 14, 30, 0), .Description = " Eggs ", .Amount = 3.254D},
                New agx.Transaction With {.RowID = Guid.NewGuid().ToString(), .TransactionType = agx.TransactionTypeEnum.Expense,
                                          .TransactionDate = New Date(2025, 5, 2), .Description = "Fuel", .Amount = 80D, .InternalNotes = "tractor"}))

            Dim strXml As String = Nothing
            Assert.Equal(HttpStatusCode.OK, AgExpert.Cloud.GetTransactions(mcstrUser, mcstrPassword, strXml))
            Dim objImport As New utlImportAnalystApp
            Assert.True(objImport.DoImport(New List(Of String) From {strXml}), glbError.ErrorMessage & glbError.ExceptionMessage)
            Assert.Equal(2, objImport.ImportCount)
            Assert.Equal(HttpStatusCode.OK, AgExpert.Cloud.DeleteTransactions(mcstrUser, mcstrPassword))
            Assert.Equal(HttpStatusCode.NoContent, AgExpert.Cloud.GetTransactions(mcstrUser, mcstrPassword, Nothing))

            Assert.Equal({"I 2025-05-01 Eggs 3.25 ", "E 2025-05-02 Fuel 80.00 tractor"},
                         prvGXAppTransactions.GetListAll().OrderBy(Function(x) x.TransactionDate) _
                            .Select(Function(x) x.TransactionDetailType & " " & x.TransactionDate.ToString("yyyy-MM-dd HH:mm").Replace(" 00:00", "") & " " & x.Description & " " & x.Amount.ToString("0.00") & " " & x.InternalNotes).ToArray())

            ' The same download again (a cloud copy that was not cleared) adds nothing.
            Assert.True(objImport.DoImport(New List(Of String) From {strXml}), glbError.ErrorMessage)
            Assert.Equal((0, 2), (objImport.ImportCount, prvGXAppTransactions.CountAll()))
        End Using
    End Sub

    ''' <summary>The rows are written together: an unreadable document or an invalid row leaves none.</summary>
    <Fact>
    Public Sub Import_AnUnreadableDocumentOrAnInvalidRow_AddsNone()
        Using objFile As New NewDataFile
            Dim objImport As New utlImportAnalystApp
            Dim Eggs = Function(decAmount As Decimal) New agx.Transaction With {.TransactionType = agx.TransactionTypeEnum.Income,
                                                                                 .TransactionDate = New Date(2025, 5, 1), .Description = "Eggs", .Amount = decAmount}
            Assert.False(objImport.DoImport(New List(Of String) From {AppDocument(Eggs(3D)), "<Analyst><Transaction>"}))
            Assert.NotEqual(0, glbError.ErrorCode)
            Assert.Equal((0, 0), (objImport.ImportCount, prvGXAppTransactions.CountAll()))

            glbError.ClearError()
            Assert.False(objImport.DoImport(New List(Of String) From {AppDocument(Eggs(3D), Eggs(100000000D))}))
            Assert.Equal(CInt(clsGXAppTransactions.menmFields.Amount), glbError.ErrorField)
            Assert.Equal(0, prvGXAppTransactions.CountAll())
        End Using
    End Sub

End Class
