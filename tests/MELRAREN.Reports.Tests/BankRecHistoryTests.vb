''' <summary>
''' The bank reconciliation history: a statement of 380.00 as at 2025-04-30 clears a 500.00 deposit
''' and a 120.00 cheque; a 30.00 cheque stays outstanding, so the books' 350.00 reconciles.
''' </summary>
Public Class BankRecHistoryTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own data file, released
    ''' again in Dispose.
    ''' </summary>
    Private ReadOnly mobjFile As New NewDataFile

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub ReportShowsTheStatementTheOutstandingChequeAndNoDifference()
        ' The bank 101000 takes a 500.00 deposit, then pays cheques of 120.00 and 30.00, which
        ' leaves the books at 500 − 120 − 30 = 350.00.
        Journal(#4/1/2025#, "101000", "441000", 500D, "500")
        Journal(#4/2/2025#, "506000", "101000", 120D, "120")
        Journal(#4/3/2025#, "506000", "101000", 30D, "30")
        Dim strBank As String = Acct("101000")
        Dim objSettings As clsGXBankRecSettings = mgrGXBankRec.GetDefaultBankRec()
        objSettings.BankDate = #4/30/2025#
        objSettings.BankBalance = 380D
        Dim lstLines As List(Of clsGXBankRecDetails) = mgrGXBankRec.GetUnReconciledTransactions(strBank, objSettings.BankDate)
        For Each objLine In lstLines
            ' Every line is cleared except the 30.00 cheque, so the cleared lines come to 500 −
            ' 120 = 380.00, which matches the statement balance.
            objLine.ItemCleared = objLine.Amount <> 30D
        Next
        Assert.True(mgrGXBankRec.UpdateTemporary(objSettings, lstLines), glbError.ErrorMessage)
        ' The 350.00 and 30.00 are the books' balance and the outstanding cheque, and 380 − 30 =
        ' 350 leaves no difference.
        Assert.True(mgrGXBankRec.UpdatePermanent(mgrGXBankRec.GetBankRecSettings(strBank), lstLines, 350D, 0D, 30D), glbError.ErrorMessage)

        Dim dlg As New frmBankRecRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.bizBankAccount.AEValue = strBank
        ' Single fails unless the bank has exactly one history entry, which is the one saved just
        ' above.
        dlg.cboBankRecHistoryNo.AEValue = mgrGXBankRec.GetBankRecHistoryAsListItems(strBank).Single().ID
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Dim str = PaperText(dlg)
        Assert.Contains("R1" & vbLf & "30" & vbLf & "30" & vbLf & "Totals" & vbLf & "0" & vbLf & "30", str)   ' the outstanding cheque
        Assert.Contains("Reconciled Balance" & vbLf & "350" & vbLf & "Difference" & vbLf & "0", str)
    End Sub

End Class
