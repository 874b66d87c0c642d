''' <summary>
''' Wraps the expense side of commodity allocation for transaction details as shared calls over
''' prvTransactionCommoditiesBalance and prvGXTransactionCommoditiesExpense; reads pass straight
''' through. InsertUpdateTCE replaces all expense rows of one transaction detail inside a database
''' transaction after CheckTCE confirms their total fits the detail's signed amount.
''' GetDifferenceTCE applies the same rule to plain numbers to report the excess. Failures return
''' False with the reason left in glbError.
''' </summary>
Class mgrGXCommoditiesExpense

#Region "Amount Expense"
    Public Shared Function GetBalanceDictionary(strFiscalYearID As String) As Generic.Dictionary(Of String, clsTransactionCommoditiesBalance)
        Return prvTransactionCommoditiesBalance.GetDictionaryExpense(strFiscalYearID)
    End Function

    Public Shared Function GetBalanceDictionaryByTransactionID(strTransactionID As String) As Generic.Dictionary(Of String, clsTransactionCommoditiesBalance)
        Return prvTransactionCommoditiesBalance.GetDictionaryExpenseByTransactionID(strTransactionID)
    End Function

    Public Shared Function GetBalanceDictionaryByTransactionType(strFiscalYearID As String, strTransactionType As String) As Generic.Dictionary(Of String, clsTransactionCommoditiesBalance)
        Return prvTransactionCommoditiesBalance.GetDictionaryExpenseByTransactionType(strFiscalYearID, strTransactionType)
    End Function

    Public Shared Function GetByKey(strTransactionDetailID As String) As clsTransactionCommoditiesBalance
        Return prvTransactionCommoditiesBalance.GetExpenseByKey(strTransactionDetailID)
    End Function

    Public Shared Function GetListByTransactionDetailID(strTransactionDetailID As String) As System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense)
        Return prvGXTransactionCommoditiesExpense.GetListByTransactionDetailID(strTransactionDetailID)
    End Function

    ''' <summary>
    ''' Replacement, not merge: existing rows for the detail are deleted, then non-zero entries are
    ''' inserted, all in one transaction, so a rejected entry after the delete rolls back and the
    ''' old rows remain. Zero amounts are not stored.
    ''' </summary>
    Public Shared Function InsertUpdateTCE(ByRef objTransactionCommoditiesBalance As clsTransactionCommoditiesBalance, ByRef lstTransactionCommodities As System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense)) As Boolean
        Try
            Using mgrDTB As clsDbTransaction = glbConnections.Connection.CreateTransaction

                Dim objTransDet As clsGXTransactionDetails = mgrGXTransactions.GetDetailByKey(objTransactionCommoditiesBalance.TransactionDetailID)
                If CheckTCE(objTransDet, lstTransactionCommodities) = False Then
                    mgrDTB.Rollback()
                    Return False
                End If

                Call prvGXTransactionCommoditiesExpense.DeleteByTransactionDetailID(objTransactionCommoditiesBalance.TransactionDetailID)

                For Each objTransactionCommodities As clsGXTransactionCommoditiesExpense In lstTransactionCommodities
                    If objTransactionCommodities.Amount <> 0 Then
                        ' Each entry is bound to the detail just loaded, whatever ID it carried.
                        objTransactionCommodities.TransactionDetailID = objTransDet.TransactionDetailID
                        If objTransactionCommodities.IsValidForInsert = False Then
                            mgrDTB.Rollback()
                            Return False
                        End If
                        Call prvGXTransactionCommoditiesExpense.Insert(objTransactionCommodities)
                    End If
                Next

                mgrDTB.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Removes every expense allocation of the detail in its own transaction.
    ''' </summary>
    Public Shared Function DeleteTCE(strTransactionDetailID As String) As Boolean
        Try
            Using mgrDTB As clsDbTransaction = glbConnections.Connection.CreateTransaction

                Call prvGXTransactionCommoditiesExpense.DeleteByTransactionDetailID(strTransactionDetailID)

                mgrDTB.Commit()
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' The limit's direction depends on the detail's column. On its default column the sum must not
    ''' exceed AmountSigned: 60 + 50 = 110 against 100 fails. Otherwise the sum must not fall below
    ''' it: against -100, a sum of -110 fails and -90 passes.
    ''' </summary>
    Private Shared Function CheckTCE(objTransDet As clsGXTransactionDetails, lstTransactionCommodities As System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense)) As Boolean
        Dim decSum As Decimal = 0
        For Each objTransactionCommodities As clsGXTransactionCommoditiesExpense In lstTransactionCommodities
            decSum += objTransactionCommodities.Amount
        Next
        If objTransDet.DefaultColumn = objTransDet.Column Then
            If decSum > objTransDet.AmountSigned Then
                glbError.SetError(177646554, "", "", "") ' Cannot assign more than amount
                Return False
            End If
        Else
            If decSum < objTransDet.AmountSigned Then
                glbError.SetError(177646554, "", "", "") ' Cannot assign more than amount
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Mirrors CheckTCE on raw values and returns the overshoot, or 0 within the limit: sum 110
    ''' against 100 on the default column gives 10, sum -110 against -100 on the other column gives
    ''' -10. Both rules must change together.
    ''' </summary>
    Public Shared Function GetDifferenceTCE(ByRef objTransactionCommoditiesBalance As clsTransactionCommoditiesBalance, lstValues As System.Collections.Generic.List(Of Decimal)) As Decimal
        Dim decSum As Decimal = 0

        For Each decValue As Decimal In lstValues
            decSum += decValue
        Next
        Dim objTransDet As clsGXTransactionDetails = mgrGXTransactions.GetDetailByKey(objTransactionCommoditiesBalance.TransactionDetailID)
        If objTransDet.DefaultColumn = objTransDet.Column Then
            If decSum > objTransDet.AmountSigned Then
                Return decSum - objTransDet.AmountSigned
            End If
        Else
            If decSum < objTransDet.AmountSigned Then
                Return decSum - objTransDet.AmountSigned
            End If
        End If
        Return 0
    End Function

    Public Shared Function GetDefaultsDictionaryByAccountID(strAccountID As String) As Generic.Dictionary(Of String, clsGXTransactionCommoditiesExpense)
        Return prvGXTransactionCommoditiesExpense.GetDefaultsDictionaryByAccountID(strAccountID)
    End Function

#End Region

End Class
