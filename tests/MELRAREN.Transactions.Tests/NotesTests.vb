Imports System.IO

''' <summary>
''' Notes, descriptions and receipt images on a transaction: the notes typed in
''' frmTransactionNotes (opened by the entry screen's notes button), a description renamed on
''' every transaction as frmTransactionDescription renames it (mgrGXTransactions.UpdateDescriptions),
''' and the receipt image the entry screen finds for a transaction (mgrGXTransactions.HasReceiptImage).
''' </summary>
Public Class NotesTests

    ''' <summary>A cheque entered on the entry screen with its description and notes; its ID.</summary>
    Private Shared Function Cheque(ByVal strDescription As String, ByVal strNotes As String, Optional ByVal blnFromApp As Boolean = False) As String
        Dim objProcess As New mgrGXTransactionsProcess
        Assert.True(objProcess.ProcessTransaction(New clsGXMemorizedTransactions With {.TransactionType = "W", .ScreenEnteredWith = "EN", .BankAccountID = EntryTests.Account(101000).AccountID,
            .TransactionDate = New Date(2025, 4, 1), .Description = strDescription, .InternalNotes = strNotes, .Amount = 40D, .WasAddedFromApp = blnFromApp},
            New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.SortOrder = 1, .TransactionDetailType = "E",
                .AccountID = EntryTests.Account(506000).AccountID, .Description = strDescription, .Amount = 40D, .Total = 40D}}, ""), glbError.ErrorMessage)
        Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorMessage)
        Return objProcess.GetHeader.TransactionID
    End Function

    ''' <summary>The notes dialog shown as the entry screen shows it; the notes it hands back.</summary>
    Private Shared Function NotesDialog(ByVal strNotes As String, ByVal strTyped As String, ByVal blnOK As Boolean) As String
        Using frm As New frmTransactionNotes
            Assert.True(frm.InitializeForm(strNotes, "", False), glbError.ErrorMessage)
            AddHandler frm.Shown, Sub()
                                      Try
                                          frm.txtInternalNotes.agxText = strTyped
                                      Finally
                                          If blnOK Then frm.btnOk.PerformClick() Else frm.btnCancel.PerformClick()
                                      End Try
                                  End Sub
            Assert.Equal(If(blnOK, DialogResult.OK, DialogResult.Cancel), frm.ShowDialog())
            Return frm.InternalNotes
        End Using
    End Function

    ''' <summary>
    ''' Notes typed and kept with OK are stored with the cheque (typed then cancelled, the old ones
    ''' stay); "Fuel" renamed to "Diesel" changes both Fuel cheques and the description list the
    ''' entry screen offers, and an empty new description is refused.
    ''' </summary>
    <Fact>
    Public Sub Notes_AreStored_AndADescriptionIsRenamedOnEveryTransaction()
        Using objFile As New NewDataFile
            Assert.Equal("Old", NotesDialog("Old", "Typed", False))
            Dim strFuel As String = Cheque("Fuel", NotesDialog("Old", "Co-op card", True))
            Assert.Equal("Co-op card", mgrGXTransactions.GetByKey(strFuel).InternalNotes)
            Cheque("Fuel", "")
            Cheque("Seed", "")

            Assert.True(mgrGXTransactions.UpdateDescriptions("Fuel", "Diesel"), glbError.ErrorMessage)
            Assert.Equal({"Diesel", "Seed"}, mgrGXTransactions.GetDescriptionHistoryList("W").ToArray())
            Assert.Equal(("Diesel", "Co-op card"), (mgrGXTransactions.GetByKey(strFuel).Description, mgrGXTransactions.GetByKey(strFuel).InternalNotes))

            Assert.False(mgrGXTransactions.UpdateDescriptions("Diesel", ""))
            Assert.Equal(utlMsgBase.Common.ErRequiredField, glbError.ErrorCode)
            Assert.Equal({"Diesel", "Seed"}, mgrGXTransactions.GetDescriptionHistoryList("W").ToArray())
        End Using
    End Sub

    ''' <summary>
    ''' A receipt image saved beside a cheque that came from the mobile app (as frmAnalystAppImport
    ''' saves it) is found for that cheque; once the cheque is edited (reversed and entered again)
    ''' the image goes with the new one.
    ''' </summary>
    <Fact>
    Public Sub ReceiptImage_IsFound_AndFollowsTheEditedTransaction()
        Using objFile As New NewDataFile
            Dim objPrefs As clsGXPreferences = mgrGXPreferences.Settings.Clone()
            objPrefs.ImagesFolder = Path.Combine(Path.GetTempPath(), "MELRAREN.Receipts." & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(objPrefs.ImagesFolder)
            Assert.True(mgrGXPreferences.UpdatePreferences(objPrefs), glbError.ErrorMessage)
            Try
                Dim strOriginal As String = Cheque("Fuel", "", True)
                Dim strPath As String = Nothing
                Assert.False(mgrGXTransactions.HasReceiptImage(strOriginal, strPath))
                File.WriteAllBytes(mgrGXTransactions.GetNewReceiptImagePathAndFileName(mgrGXTransactions.GetByKey(strOriginal)), {1, 2, 3})
                Assert.True(mgrGXTransactions.HasReceiptImage(strOriginal, strPath))
                Assert.Equal(objPrefs.ImagesFolder, Path.GetDirectoryName(strPath))

                Dim objProcess As New mgrGXTransactionsProcess
                Dim objEdited As clsGXMemorizedTransactions = New clsGXMemorizedTransactions With {.TransactionType = "W", .ScreenEnteredWith = "EN", .BankAccountID = EntryTests.Account(101000).AccountID,
                    .TransactionDate = New Date(2025, 4, 1), .Description = "Fuel", .Amount = 45D, .WasAddedFromApp = True}
                Assert.True(objProcess.ProcessTransaction(objEdited, New List(Of clsGXMemorizedTransactionDetails) From {New clsGXMemorizedTransactionDetails With {.SortOrder = 1,
                    .TransactionDetailType = "E", .AccountID = EntryTests.Account(506000).AccountID, .Description = "Fuel", .Amount = 45D, .Total = 45D}}, strOriginal), glbError.ErrorMessage)
                Assert.True(mgrGXTransactions.ReverseInsertTransaction(strOriginal, objProcess.GetHeader, objProcess.GetDetails), glbError.ErrorMessage)

                Assert.False(mgrGXTransactions.HasReceiptImage(strOriginal, strPath))
                Assert.True(mgrGXTransactions.HasReceiptImage(objProcess.GetHeader.TransactionID, strPath))
                Assert.Equal({1, 2, 3}, File.ReadAllBytes(strPath).Select(Function(b) CInt(b)).ToArray())
            Finally
                Directory.Delete(objPrefs.ImagesFolder, True)
            End Try
        End Using
    End Sub

End Class
