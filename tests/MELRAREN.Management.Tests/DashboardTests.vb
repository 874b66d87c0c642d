''' <summary>
''' Window › Dashboard: glbController.TlDashboard refreshes frmDashboard with the bank
''' balances and the five latest transactions.
''' </summary>
Public Class DashboardTests

    <Fact>
    Public Sub DashboardShowsTheBankBalanceAndTheLatestTransactions()
        Using objFile As New NewDataFile
            Journal(#3/1/2025#, 101000, 401000, 1000D)    ' grain sold, into the bank
            For intMonth As Integer = 4 To 8
                Journal(New Date(2025, intMonth, 1), 506000, 101000, 50D)   ' five fuel bills
            Next
            Dim intLast As Integer = mgrGXTransactions.GetTransactionsRecent(1).Single().AuditNumber

            Using frm As New frmDashboard
                frm.RefreshData()
                ' The bank: 1,000.00 less five times 50.00.
                Dim intRow As Integer = Enumerable.Range(1, frm.cflxBankAccounts.Rows.Count - 1).Single(Function(r) CStr(frm.cflxBankAccounts(r, 1)) = "Bank")
                Assert.Equal(750D, CDec(frm.cflxBankAccounts(intRow, 2)))
                Assert.Equal(750D.ToString("C"), frm.lblTotalBank.Text)
                ' The five latest, newest first: the sale is left out.
                Assert.Equal(6, frm.cflxTransactions.Rows.Count)
                Assert.Equal({intLast, intLast - 4}, {CInt(frm.cflxTransactions(1, 0)), CInt(frm.cflxTransactions(5, 0))})
                Assert.Equal(#8/1/2025#.ToShortDateString(), CStr(frm.cflxTransactions(1, 1)))
                Assert.Equal(0D.ToString("C"), frm.lblTotalAR.Text)
            End Using
        End Using
    End Sub

End Class
