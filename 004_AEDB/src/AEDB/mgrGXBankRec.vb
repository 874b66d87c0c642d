' Runs bank reconciliation for an account. It gathers uncleared items from current transaction
' details, reversed details and legacy old-bank-rec details, saves work in progress, and turns a
' finished reconciliation into a history record. Each item's ItemClearedOnBankRec flag is set to
' "T" when progress is saved, to "Y" when the reconciliation is made permanent, and to "N" when
' not ticked. UpdateTemporary inserts or updates the settings row for the account. UpdatePermanent
' deletes that row, writes a clsGXBankRecs header under a new GUID and copies every item into the
' details table; both update methods run in one database transaction and roll back on OleDb
' errors.
Namespace AEDB
Friend Class mgrGXBankRec

    Public Shared Function GetListOldContainingAccount(strAccountID As String) As List(Of clsGXOldBankRecTransactions)
        Return prvGXOldBankRecTransactions.GetListContainingAccount(strAccountID)
    End Function

    Public Shared Sub LoadBankRecHistoryCombo(cbo As ComboBox, strBankAccountID As String)
        ' Clearing the binding first means an account with no history leaves the combo empty
        ' instead of still showing the previous account's list.
        cbo.DataSource = Nothing
        Dim lst As List(Of clsGXBankRecs) = prvGXBankRecs.GetListByBankAccountIDSort(strBankAccountID)
        If lst.Count = 0 Then Exit Sub
        cbo.DisplayMember = "BankDateString"
        cbo.ValueMember = "BankRecID"
        cbo.DataSource = lst
    End Sub

    ''' <summary>
    ''' Returns the first stored settings row. If there is none, it returns an unsaved new one for
    ''' the chequing account preference with the empty-date marker, which UpdateTemporary will not
    ''' save unless items are supplied.
    ''' </summary>
    Public Shared Function GetDefaultBankRec() As clsGXBankRecSettings
        Dim BankRec As clsGXBankRecSettings = Nothing
        Dim bHaveAccount As Boolean = False
        Dim lst As List(Of clsGXBankRecSettings) = prvGXBankRecSettings.GetListAll
        ' if we do not have a BankRec set one up
        If lst.Count = 0 Then
            BankRec = New clsGXBankRecSettings
            BankRec.BankAccountID = mgrGXPreferences.Settings.ChequingAccountID
            BankRec.BankDate = glbConstants.cndtEmptyDate
        Else
            BankRec = lst(0)
        End If
        Return BankRec
    End Function

    Public Shared Function GetBankRec(sAccountID As String) As clsGXBankRecSettings
        Return prvGXBankRecSettings.GetByBankAccountID(sAccountID)
    End Function

    ''' <summary>
    ''' Builds one list with ordinary details first, then reversed details, then old details. Old
    ''' items get AuditNumber 0 and IsOldTransaction so the update methods look them up in the
    ''' old-details table.
    ''' </summary>
    Public Shared Function GetUnReconciledTransactions(sAccountId As String, dateStmt As Date) As List(Of clsGXBankRecDetails)
        Dim bi As clsGXBankRecDetails
        Dim lst As New List(Of clsGXBankRecDetails)

        Dim lstDetailsNew As List(Of clsGXTransactionDetails) = mgrGXTransactions.GetUnreconciledDetailsListByAccountIDAndData(sAccountId, dateStmt)
        For Each td As clsGXTransactionDetails In lstDetailsNew
            Dim at As clsGXTransactions = td.GetTransaction

            bi = New clsGXBankRecDetails
            bi.AuditNumber = at.AuditNumber
            bi.TransactionDate = at.TransactionDate
            bi.Reference = at.Reference
            bi.Column = td.Column
            bi.Description = td.Description
            bi.Amount = td.Amount
            bi.TransactionDetailID = td.TransactionDetailID
            ' Any flag except "N", so both "T" and "Y", shows as cleared.
            bi.ItemCleared = td.ItemClearedOnBankRec <> "N"
            lst.Add(bi)
        Next td

        lstDetailsNew = mgrGXTransactions.GetUnreconciledReversedDetailsListByAccountIdAndData(sAccountId, dateStmt)
        For Each td As clsGXTransactionDetails In lstDetailsNew
            Dim at As clsGXTransactions = td.GetTransaction

            bi = New clsGXBankRecDetails
            bi.AuditNumber = at.AuditNumber
            bi.TransactionDate = at.TransactionDate
            bi.Reference = at.Reference
            bi.Column = td.Column
            bi.Description = td.Description
            bi.Amount = td.Amount
            bi.TransactionDetailID = td.TransactionDetailID
            bi.ItemCleared = td.ItemClearedOnBankRec <> "N"
            lst.Add(bi)
        Next td

        ' Old details are selected by account only; dateStmt is not applied to them.
        For Each otd As clsGXOldBankRecTransactionDetails In prvGXOldBankRecTransactionDetails.GetListByAccountID(sAccountId)
            Dim at As clsGXOldBankRecTransactions = otd.GetOldTransaction

            bi = New clsGXBankRecDetails
            bi.AuditNumber = 0
            bi.TransactionDate = at.TransactionDate
            bi.Reference = at.Reference
            bi.Column = otd.Column
            bi.Description = otd.Description
            bi.Amount = otd.Amount
            bi.TransactionDetailID = otd.OldTransactionDetailID
            bi.IsOldTransaction = True
            bi.ItemCleared = otd.ItemClearedOnBankRec <> "N"
            lst.Add(bi)
        Next otd

        Return lst
    End Function

    Public Shared Sub UpdateTemporary(BankRec As clsGXBankRecSettings, lst As List(Of clsGXBankRecDetails))
        Using trans As clsDbTransaction = glbConnections.Connection.CreateTransaction
            Try
                ' An untouched default with no items returns before anything is written or
                ' committed.
                If BankRec.BankDate = glbConstants.cndtEmptyDate Then
                    If lst Is Nothing OrElse lst.Count = 0 Then Return
                End If

                ' Upsert keyed by bank account: an existing row is refreshed through Copy and
                ' updated, otherwise BankRec itself is inserted.
                Dim obj As clsGXBankRecSettings = prvGXBankRecSettings.GetByBankAccountID(BankRec.BankAccountID)
                If obj Is Nothing Then
                    prvGXBankRecSettings.Insert(BankRec)
                Else
                    obj.Copy(BankRec)
                    prvGXBankRecSettings.Update(obj)
                End If

                If Not lst Is Nothing Then
                    For Each bi As clsGXBankRecDetails In lst
                        If bi.IsOldTransaction Then
                            Dim otd As clsGXOldBankRecTransactionDetails = prvGXOldBankRecTransactionDetails.GetByKey(bi.TransactionDetailID)
                            ' "T" marks a tentative clear; an unticked item goes back to "N",
                            ' undoing an earlier save.
                            otd.ItemClearedOnBankRec = If(bi.ItemCleared, "T", "N")
                            prvGXOldBankRecTransactionDetails.Update(otd)
                        Else
                            Dim td As clsGXTransactionDetails = prvGXTransactionDetails.GetByKey(bi.TransactionDetailID)
                            td.ItemClearedOnBankRec = If(bi.ItemCleared, "T", "N")
                            prvGXTransactionDetails.Update(td)
                        End If
                    Next bi
                End If
                trans.Commit()

            Catch ex As OleDb.OleDbException
                trans.Rollback()
                Throw ex
            End Try
        End Using
    End Sub

    Public Shared Sub UpdatePermanent(BankRec As clsGXBankRecSettings, lst As List(Of clsGXBankRecDetails), dAccountBal As Decimal, dDeposits As Decimal, dWithdrawals As Decimal)
        ' Generated before the transaction so the header and every detail row share the same
        ' BankRecID.
        Dim strBankRecID As String = System.Guid.NewGuid.ToString
        Using trans As clsDbTransaction = glbConnections.Connection.CreateTransaction
            Try
                ' Removing the settings row makes the next reconciliation for this account start
                ' fresh from GetDefaultBankRec.
                prvGXBankRecSettings.Delete(BankRec)
                Dim obj As New clsGXBankRecs
                With obj
                    .AccountBalance = dAccountBal
                    .BankAccountID = BankRec.BankAccountID
                    .BankBalance = BankRec.BankBalance
                    .BankDate = BankRec.BankDate
                    .Deposits = dDeposits
                    .Withdrawals = dWithdrawals
                    .BankRecID = strBankRecID
                End With
                prvGXBankRecs.Insert(obj)
                ' Unlike UpdateTemporary, lst must not be Nothing here. The items themselves are
                ' changed: each gets BankRecID, and old ones lose their detail ID.
                For Each bi As clsGXBankRecDetails In lst
                    If bi.IsOldTransaction Then
                        Dim otd As clsGXOldBankRecTransactionDetails = prvGXOldBankRecTransactionDetails.GetByKey(bi.TransactionDetailID)
                        otd.ItemClearedOnBankRec = If(bi.ItemCleared, "Y", "N")
                        prvGXOldBankRecTransactionDetails.Update(otd)
                    Else
                        Dim td As clsGXTransactionDetails = prvGXTransactionDetails.GetByKey(bi.TransactionDetailID)
                        ' "Y" marks a permanent clear, so these details drop out of the data
                        ' sources GetUnReconciledTransactions reads from.
                        td.ItemClearedOnBankRec = If(bi.ItemCleared, "Y", "N")
                        prvGXTransactionDetails.Update(td)
                    End If

                    ' For old items, the detail ID is blanked whether or not they were cleared, so
                    ' the history row keeps no link to the old-details table.
                    If bi.IsOldTransaction Then
                        If bi.ItemCleared Then ' delete If cleared
                            ' Re-reads the row just flagged "Y" and deletes it, so cleared legacy
                            ' items leave the old table entirely.
                            Dim otd As clsGXOldBankRecTransactionDetails = prvGXOldBankRecTransactionDetails.GetByKey(bi.TransactionDetailID)
                            prvGXOldBankRecTransactionDetails.Delete(otd)
                        End If
                        bi.TransactionDetailID = String.Empty
                    End If
                    bi.BankRecID = strBankRecID
                    prvGXBankRecDetails.Insert(bi)
                Next bi
                ' Must follow the detail deletions so that old transactions left with no details
                ' are removed in the same transaction.
                prvGXOldBankRecTransactions.DeleteOrphans()

                trans.Commit()
            Catch ex As OleDb.OleDbException
                trans.Rollback()
                Throw ex
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Runs outside any transaction. Deleting cleared details first matters, because the second
    ''' statement then removes every old transaction left with no details, including those just
    ''' emptied.
    ''' </summary>
    Public Shared Sub CleanUnrec()
        prvGXOldBankRecTransactionDetails.DeleteWhere("[ItemClearedOnBankRec] = 'Y'")
        prvGXOldBankRecTransactions.DeleteWhere("OldTransactionId NOT IN (SELECT OldTransactionId FROM OldBankRecTransactionDetails)")
    End Sub
End Class
End Namespace
