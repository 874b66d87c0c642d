' Exposes the single mandatory-account settings record and checks whether any transaction activity
' exists for given accounts or account groups.
Namespace AEDB
    Friend Class mgrGXMandatoryAccountSettings

        Public Shared Function Settings() As clsGXMandatoryAccountSettings
            Return prvGXMandatoryAccountSettings.GetRecord()
        End Function

        ''' <summary>
        ''' Validation, the database update and SetRecord all run inside the transaction; SetRecord
        ''' has already run when Commit is attempted, so a failing Commit still returns False after
        ''' it.
        ''' </summary>
        Public Shared Function Update(obj As clsGXMandatoryAccountSettings) As Boolean
            Try
                Using cnSQL As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    If obj.IsValidForUpdate() = False Then
                        Return False
                    End If
                    prvGXMandatoryAccountSettings.Update(obj)
                    prvGXMandatoryAccountSettings.SetRecord(obj)
                    cnSQL.Commit()
                End Using
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End Try
            Return True
        End Function

        Public Shared Function AccountsPayableIsActive() As Boolean
            Return prvGXTransactionDetails.AccountsPayableActivityExists()
        End Function

        Public Shared Function AccountsReceivableIsActive() As Boolean
            Return prvGXTransactionDetails.AccountsReceivableActivityExists()
        End Function

        Public Shared Function CurrentEarningsIsActive() As Boolean
            Return prvGXTransactionDetails.CurrentEarningsActivityExists()
        End Function

        ''' <summary>
        ''' Delegates to prvGXTransactionDetails.ContainsAccount, just as the three methods above
        ''' use that provider's activity checks for their account groups.
        ''' </summary>
        Public Shared Function AccountIsActive(strAccountId As String) As Boolean
            Return prvGXTransactionDetails.ContainsAccount(strAccountId)
        End Function


    End Class
End Namespace
