''' <summary>
''' Runs a bank reconciliation in two stages. GetUnReconciledTransactions merges current transaction
''' details and old-ledger details into one list of clsGXBankRecDetails, and each entry is tagged
''' with IsOldTransaction and its detail ID. UpdateTemporary saves work in progress: it writes one
''' settings row per account and a "T" or "N" cleared flag on each source detail. UpdatePermanent
''' closes the reconciliation: it deletes the settings row, inserts a clsGXBankRecs summary, sets
''' the final "Y" or "N" flags, copies the details under the new summary and removes cleared old
''' details. Both updates commit their database transaction only after every step has succeeded.
''' </summary>
Friend Class mgrGXBankRec

#Region "Original transactions queries"

    Public Shared Function GetListOldContainingAccount(ByVal strAccountID As String) As List(Of clsGXOldBankRecTransactions)

        Return prvGXOldBankRecTransactions.GetListContainingAccount(strAccountID)

    End Function

#End Region

#Region "Bank Rec queries"

    Public Shared Function GetByKey(ByVal strBankRecID As String) As clsGXBankRecs
        Return prvGXBankRecs.GetByKey(strBankRecID)
    End Function

    ''' <summary>
    ''' Builds ID and bank-date-string pairs for display, kept in the order that the provider's
    ''' sorted query returns for the account.
    ''' </summary>
    Public Shared Function GetBankRecHistoryAsListItems(ByVal strAccountID As String) As List(Of GARDENIA.AEListItemString)

        Dim lstResult As New List(Of GARDENIA.AEListItemString)

        For Each objBankRec As clsGXBankRecs In prvGXBankRecs.GetListByBankAccountIDSort(strAccountID)
            lstResult.Add(New GARDENIA.AEListItemString(objBankRec.BankRecID, objBankRec.BankDateString))

        Next

        Return lstResult

    End Function

    ''' <summary>
    ''' Returns the first stored settings row across all accounts. If no row is stored, it builds an
    ''' unsaved default for the preferred chequing account with an empty bank date. UpdateTemporary
    ''' treats that empty date with no details as nothing to save.
    ''' </summary>
    Public Shared Function GetDefaultBankRec() As clsGXBankRecSettings

        Dim objSettings As clsGXBankRecSettings = Nothing
        Dim lstSettings As List(Of clsGXBankRecSettings)

        lstSettings = prvGXBankRecSettings.GetListAll()
        If (lstSettings.Count = 0) Then
            objSettings = New clsGXBankRecSettings
            objSettings.BankAccountID = mgrGXPreferences.Settings.ChequingAccountID
            objSettings.BankDate = cndtEmptyDate
        Else
            objSettings = lstSettings(0)
        End If

        Return objSettings

    End Function

    Public Shared Function GetBankRecSettings(ByVal strAccountID As String) As clsGXBankRecSettings
        Return prvGXBankRecSettings.GetByBankAccountID(strAccountID)
    End Function

    Public Shared Function GetUnReconciledTransactions(ByVal strAccountId As String, ByVal dtmStatementDate As Date) As List(Of clsGXBankRecDetails)

        Dim lstResult As New List(Of clsGXBankRecDetails)
        Dim lstTransactions As List(Of clsGXTransactionsWithDetailsView)

        lstTransactions = prvGXTransactionsWithDetailsView.GetUnreconciledList(strAccountId, dtmStatementDate)

        For Each objTransaction As clsGXTransactionsWithDetailsView In lstTransactions
            ' A reversed transaction whose details were not reverse-cleared is left out of the
            ' list.
            If (objTransaction.IsReverse AndAlso objTransaction.WasDetailsReverseCleared = False) Then Continue For

            Dim objTemp As New clsGXBankRecDetails

            objTemp.AuditNumber = objTransaction.Transaction.AuditNumber
            objTemp.TransactionDate = objTransaction.Transaction.TransactionDate
            objTemp.Reference = objTransaction.Transaction.Reference
            objTemp.Column = objTransaction.TransactionDetail.Column
            objTemp.Description = objTransaction.TransactionDetail.Description
            objTemp.Amount = objTransaction.TransactionDetail.Amount
            objTemp.TransactionDetailID = objTransaction.TransactionDetail.TransactionDetailID
            ' Any stored flag other than "N" counts as cleared, so both the temporary "T" and the
            ' final "Y" show as ticked.
            objTemp.ItemCleared = (objTransaction.TransactionDetail.ItemClearedOnBankRec <> "N")

            lstResult.Add(objTemp)

        Next

        ' Old-ledger details for the account are added with no statement-date filter. They carry
        ' audit number 0.
        For Each objDetail As clsGXOldBankRecTransactionDetails In prvGXOldBankRecTransactionDetails.GetListByAccountID(strAccountId)
            Dim objTrn As clsGXOldBankRecTransactions = objDetail.GetOldTransaction
            Dim objTemp As New clsGXBankRecDetails()

            objTemp.AuditNumber = 0
            objTemp.TransactionDate = objTrn.TransactionDate
            objTemp.Reference = objTrn.Reference
            objTemp.Column = objDetail.Column
            objTemp.Description = objDetail.Description
            objTemp.Amount = objDetail.Amount
            ' This ID belongs to the old-detail table, so IsOldTransaction must be set with it.
            ' The update methods use that flag to choose which provider to load from.
            objTemp.TransactionDetailID = objDetail.OldTransactionDetailID
            objTemp.IsOldTransaction = True
            objTemp.ItemCleared = (objDetail.ItemClearedOnBankRec <> "N")

            lstResult.Add(objTemp)

        Next

        Return lstResult

    End Function

    Public Shared Function UpdateTemporary(ByVal objSettings As clsGXBankRecSettings, ByVal lstDetails As List(Of clsGXBankRecDetails)) As Boolean

        Using objTrans As clsDbTransaction = glbConnections.Connection.CreateTransaction

            Try

                ' An empty bank date with no details means nothing to save, so the method returns
                ' True without writing or committing.
                If (objSettings.BankDate = cndtEmptyDate) Then
                    If (lstDetails Is Nothing OrElse lstDetails.Count = 0) Then
                        Return True
                    End If
                End If

                ' Upserts by bank account: an existing row takes a copy of the new values,
                ' otherwise the passed object itself is inserted.
                Dim objTempSetting As clsGXBankRecSettings = prvGXBankRecSettings.GetByBankAccountID(objSettings.BankAccountID)

                If (objTempSetting Is Nothing) Then
                    If (objSettings.IsValidForInsert = False) Then Return False
                    prvGXBankRecSettings.Insert(objSettings)
                Else
                    objTempSetting.Copy(objSettings)
                    If (objTempSetting.IsValidForUpdate = False) Then Return False
                    prvGXBankRecSettings.Update(objTempSetting)
                End If

                If (lstDetails IsNot Nothing) Then

                    For Each objTemp As clsGXBankRecDetails In lstDetails
                        ' "T" marks a tick that is not yet final, and UpdatePermanent later writes
                        ' "Y" instead. A flag is written only when it differs from the stored
                        ' value.
                        Dim strCleared As String = If(objTemp.ItemCleared, "T", "N")

                        If (objTemp.IsOldTransaction) Then
                            Dim objDetail As clsGXOldBankRecTransactionDetails = prvGXOldBankRecTransactionDetails.GetByKey(objTemp.TransactionDetailID)
                            If (objDetail.ItemClearedOnBankRec <> strCleared) Then
                                objDetail.ItemClearedOnBankRec = strCleared
                                If (objDetail.IsValidForUpdate = False) Then Return False
                                prvGXOldBankRecTransactionDetails.Update(objDetail)
                            End If
                        Else
                            Dim objDetail As clsGXTransactionDetails = prvGXTransactionDetails.GetByKey(objTemp.TransactionDetailID)
                            If (objDetail.ItemClearedOnBankRec <> strCleared) Then
                                objDetail.ItemClearedOnBankRec = strCleared
                                If (objDetail.IsValidForUpdate(False, False) = False) Then Return False
                                prvGXTransactionDetails.Update(objDetail)
                            End If
                        End If
                    Next

                End If

                ' This line is reached only when every validation has passed. Any earlier Return
                ' False leaves the transaction uncommitted.
                objTrans.Commit()

            Catch exError As Exception

                glbError.SetError(exError, -1)
                Return False

            End Try

        End Using

        Return True

    End Function

    ''' <summary>
    ''' The three decimal arguments are stored on the summary as given, while the bank balance and
    ''' date come from objSettings. lstDetails must not be Nothing here, because it is enumerated
    ''' without a check.
    ''' </summary>
    Public Shared Function UpdatePermanent(ByVal objSettings As clsGXBankRecSettings, ByVal lstDetails As List(Of clsGXBankRecDetails), ByVal decAccountBal As Decimal, ByVal decDeposits As Decimal, decWithdrawals As Decimal) As Boolean

        Using objTrans As clsDbTransaction = glbConnections.Connection.CreateTransaction

            Try

                ' The pending settings row for the account is removed first because the
                ' reconciliation is being closed.
                If (objSettings.IsValidForDelete = False) Then Return False
                prvGXBankRecSettings.Delete(objSettings)

                Dim objBank As clsGXBankRecs = New clsGXBankRecs()
                objBank.AccountBalance = decAccountBal
                objBank.BankAccountID = objSettings.BankAccountID
                objBank.BankBalance = objSettings.BankBalance
                objBank.BankDate = objSettings.BankDate
                objBank.Deposits = decDeposits
                objBank.Withdrawals = decWithdrawals
                If (objBank.IsValidForInsert = False) Then Return False
                prvGXBankRecs.Insert(objBank)

                For Each objTemp As clsGXBankRecDetails In lstDetails

                    ' Each source detail gets its final flag, whether cleared or not, so uncleared
                    ' items keep "N" and still appear in the next GetUnReconciledTransactions.
                    If (objTemp.IsOldTransaction) Then
                        Dim objDetail As clsGXOldBankRecTransactionDetails = prvGXOldBankRecTransactionDetails.GetByKey(objTemp.TransactionDetailID)
                        objDetail.ItemClearedOnBankRec = If(objTemp.ItemCleared, "Y", "N")
                        If (objDetail.IsValidForUpdate = False) Then Return False
                        prvGXOldBankRecTransactionDetails.Update(objDetail)
                    Else
                        Dim objDetail As clsGXTransactionDetails = prvGXTransactionDetails.GetByKey(objTemp.TransactionDetailID)
                        objDetail.ItemClearedOnBankRec = If(objTemp.ItemCleared, "Y", "N")
                        If (objDetail.IsValidForUpdate(False, False) = False) Then Return False
                        prvGXTransactionDetails.Update(objDetail)
                    End If

                    ' A cleared old detail is deleted after its update, while an uncleared one
                    ' stays for later reconciliations. Every old item's copy has its ID blanked,
                    ' so the saved row keeps no link to the old table.
                    If (objTemp.IsOldTransaction = True) Then
                        If (objTemp.ItemCleared = True) Then
                            Dim objBRone As clsGXOldBankRecTransactionDetails = prvGXOldBankRecTransactionDetails.GetByKey(objTemp.TransactionDetailID)
                            If (objBRone.IsValidForDelete = False) Then Return False
                            prvGXOldBankRecTransactionDetails.Delete(objBRone)
                        End If

                        objTemp.TransactionDetailID = String.Empty
                    End If

                    ' Uses the BankRecID held by objBank after its insert, which ties every copied
                    ' detail to this summary.
                    objTemp.BankRecID = objBank.BankRecID
                    If (objTemp.IsValidForInsert = False) Then Return False
                    prvGXBankRecDetails.Insert(objTemp)

                Next

                ' Runs after the deletions above so that old transactions they leave orphaned are
                ' included.
                prvGXOldBankRecTransactions.DeleteOrphans()

                objTrans.Commit()

            Catch exError As Exception

                glbError.SetError(exError, -1)
                Return False

            End Try

        End Using

        Return True

    End Function

#End Region

End Class
