''' <summary>
''' Produces a bank reconciliation report for one saved reconciliation of a bank or credit card
''' account. On start it fills the account lookup, picks a default account, and relies on the
''' account's AEModified event to reload the list of past reconciliations for that account. Generate
''' looks up the chosen reconciliation and fetches its history rows. It then computes the reconciled
''' balance and the difference, with signs that depend on the account's type code.
''' </summary>
Friend Class frmBankRecRptDlg

#Region " Member variables "
#End Region

#Region "Overrides"

    Public Overrides Function InitializeReport() As Boolean
        Try
            SetGuiStrings()
            LoadCombos()
            SetControls()
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

#End Region

#Region "Init and set GUI"

    Private Sub SetGuiStrings()
        lblBankAccount.Text = utlMsg.GetString(-1968939596, "", "", "")
        lblReconciliationDate.Text = utlMsg.GetString(-2137475158, "", "", "")
    End Sub

    Private Sub LoadCombos()
        ' The lookup must be set up before SetControls assigns a value to it.
        bizBankAccount.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)
    End Sub

    Private Sub SetControls()
        bizBankAccount.AEValue = mgrGXPreferences.Settings.ChequingAccountID
        ' Falls back to the first account in the list when the preference gives no account.
        If bizBankAccount.AEValue = String.Empty Then
            bizBankAccount.AESelectFirst()
        End If
    End Sub

    Private Sub LoadComboBankRecHistory()
        ' The history choices depend on the current account, so they are rebuilt every time the
        ' account changes.
        cboBankRecHistoryNo.AESetup(GetBankRecHistoryAsListItems(bizBankAccount.AEValue))
    End Sub

#End Region

#Region "Generate"

    Public Overrides Function Generate() As Boolean

        Dim clsBR = mgrGXBankRec.GetByKey(cboBankRecHistoryNo.AEValue)
        If clsBR Is Nothing Then
            glbError.SetError(1575439162, "", "", "")
            ' Moving focus is best effort; any exception from Focus is swallowed so the error
            ' already recorded is what the caller sees.
            Try
                cboBankRecHistoryNo.Focus()
            Catch
            End Try
            Return False
        End If
        Dim rpt As New rptBankRec
        Dim lstBankRechistory As List(Of clsLinqBankRecHistory) = utlRptLinq.GetReportData_BankRecHistory(clsBR.BankRecID)
        If lstBankRechistory Is Nothing OrElse lstBankRechistory.Count = 0 Then
            glbError.SetError(-9501905, "", "", "")
            Return False
        Else
            rpt.BankBalance = clsBR.AccountBalance
            rpt.StatementDate = CDate(clsBR.BankDate)
            rpt.StatementBalance = clsBR.BankBalance
            rpt.OutstandingDeposits = clsBR.Deposits
            rpt.OutstandingWithdrawals = clsBR.Withdrawals
            ' For type "B", deposits are added and withdrawals subtracted; any other type reverses
            ' both. For example, BankBalance 1000, Deposits 200 and Withdrawals 50 give 1150 for
            ' "B" and 850 otherwise.
            If clsBR.GetBankAccount().TypeCode = "B" Then
                rpt.ReconciledBalance = clsBR.BankBalance + clsBR.Deposits - clsBR.Withdrawals
                ' Difference equals AccountBalance minus the reconciled balance; an AccountBalance
                ' of 1150 with the example figures gives 0 for "B".
                rpt.Difference = clsBR.AccountBalance - ((clsBR.BankBalance + clsBR.Deposits) - clsBR.Withdrawals)
            Else
                rpt.ReconciledBalance = clsBR.BankBalance - clsBR.Deposits + clsBR.Withdrawals
                rpt.Difference = clsBR.AccountBalance - ((clsBR.BankBalance - clsBR.Deposits) + clsBR.Withdrawals)
            End If
            rpt.BankAcctName = clsBR.GetBankAccount().AccountString

            rpt.DataSource = lstBankRechistory

            mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(1582325089, "", "", ""))
            Return mfrmReportViewer.HasContent
        End If

    End Function

#End Region

#Region "Logic"

    Private Sub bizBankAccount_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles bizBankAccount.AEModified
        LoadComboBankRecHistory()
    End Sub

#End Region

End Class
