''' <summary>
''' Reconciling a bank account through mgrGXBankRec as frmGXBankReconcilliation saves it:
''' the unreconciled lines of the account, the ones on the statement ticked, saved for later and
''' then finalised.
''' </summary>
Public Class BankRecTests

    ''' <summary>
    ''' A 500.00 deposit and a 120.00 cheque on a statement of 380.00, a 30.00 cheque still out:
    ''' the book balance less the statement and the uncleared lines (the screen's difference) is 0;
    ''' once finalised only the outstanding cheque is left to reconcile.
    ''' </summary>
    <Fact>
    Public Sub Statement_ClearsItsLines_AndLeavesTheOutstandingCheque()
        Using objFile As New NewDataFile
            Dim strBank As String = EntryTests.Account(101000).AccountID
            For Each objLine In {("D", "I", 441000, 500D), ("W", "E", 506000, 120D), ("W", "E", 506000, 30D)}
                EntryTests.Enter(New clsGXMemorizedTransactions With {.TransactionType = objLine.Item1, .BankAccountID = strBank, .TransactionDate = New Date(2025, 4, 1), .Amount = objLine.Item4, .Reference = CStr(objLine.Item4)},
                                 New clsGXMemorizedTransactionDetails With {.TransactionDetailType = objLine.Item2, .AccountID = EntryTests.Account(objLine.Item3).AccountID, .Amount = objLine.Item4, .Total = objLine.Item4})
            Next
            Dim objSettings As clsGXBankRecSettings = mgrGXBankRec.GetDefaultBankRec()
            Assert.Equal(strBank, objSettings.BankAccountID)
            objSettings.BankDate = New Date(2025, 4, 30)
            objSettings.BankBalance = 380D

            Dim lstLines As List(Of clsGXBankRecDetails) = mgrGXBankRec.GetUnReconciledTransactions(strBank, objSettings.BankDate)
            Assert.Equal({"120 C 120.00", "30 C 30.00", "500 D 500.00"}, lstLines.Select(Function(x) x.Reference & " " & x.Column & " " & x.Amount.ToString("0.00")).OrderBy(Function(x) x).ToArray())
            For Each objLine In lstLines
                objLine.ItemCleared = objLine.Reference <> "30"
            Next
            Assert.True(mgrGXBankRec.UpdateTemporary(objSettings, lstLines), glbError.ErrorMessage)
            Assert.Equal({True, False, True}, mgrGXBankRec.GetUnReconciledTransactions(strBank, objSettings.BankDate).OrderBy(Function(x) x.Reference).Select(Function(x) x.ItemCleared).ToArray())

            Dim decBook As Decimal = EntryTests.Balance(101000)
            Dim decOutstanding As Decimal = lstLines.Where(Function(x) Not x.ItemCleared).Sum(Function(x) If(x.Column = "C", x.Amount, -x.Amount))
            Assert.Equal(0D, decBook - (objSettings.BankBalance - decOutstanding))
            Assert.True(mgrGXBankRec.UpdatePermanent(mgrGXBankRec.GetBankRecSettings(strBank), lstLines, decBook, 0D, decOutstanding), glbError.ErrorMessage)

            Assert.Equal({"30"}, mgrGXBankRec.GetUnReconciledTransactions(strBank, New Date(2025, 12, 31)).Select(Function(x) x.Reference).ToArray())
            Dim objRec As clsGXBankRecs = mgrGXBankRec.GetByKey(mgrGXBankRec.GetBankRecHistoryAsListItems(strBank).Single().ID)
            Assert.Equal((380D, 350D, New Date(2025, 4, 30)), (objRec.BankBalance, objRec.AccountBalance, objRec.BankDate))
            Assert.Null(mgrGXBankRec.GetBankRecSettings(strBank))
        End Using
    End Sub

    ''' <summary>
    ''' On the reconciliation screen, active, a statement balance typed in its box counts once the box
    ''' is left: the difference follows it.
    ''' </summary>
    <Fact>
    Public Sub StatementBalance_Typed_CountsInTheDifference()
        Using objFile As New NewDataFile, frmMain As New Form With {.IsMdiContainer = True}
            Dim frm As New frmGXBankReconcilliation With {.MdiParent = frmMain}
            Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
            frmMain.Show()
            frm.Show()
            frm.ctxtBankBalance.Focus()
            For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
            frm.ctxtBankBalance.Text = "380"
            frm.flxMain.Focus()
            For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
            Assert.Equal((380D, -380D), (CDec(frm.ctxtBankBalance.Value), CDec(frm.ctxtDifference.Value)))
            frm.Dispose()
        End Using
    End Sub

End Class
