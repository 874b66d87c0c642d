''' <summary>
''' Perform a health check on the data.  Some of the integrity checks are done
''' at the database level and can't easily be checked using any existing interface.  
''' Other integrity checks take a significant amount of time and shouldn't be done 
''' each time the database is opened.  This class gives the user the option of 
''' running the health check (tolerating a delay) infrequently.
''' </summary>
Friend Class utlGXHealthCheck

    ''' <summary>
    ''' Consolidation of all the Health Checks 
    ''' </summary>
    ''' <param name="blnStopDatabaseOpening">Flag to indicate whether a fatal error was found which requires the database to close</param>
    ''' <returns>If <c>false</c> then an error has occurred somewhere</returns>
    Public Shared Function HealthCheck(ByRef blnStopDatabaseOpening As Boolean) As Boolean
        ' None of the checks shown set this to True, so callers always get False back from here.
        blnStopDatabaseOpening = False
        ' Checks run in this order and stop at the first failure, so only one error is recorded
        ' per run and the later checks are skipped.
        If Not DoubleReverses() Then
            Return False
        End If
        If Not ARAPBalances() Then
            Return False
        End If
        If Not AccountHeaderTotal() Then
            Return False
        End If
        If Not CheckPrimarySubTypeCodes() Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Every direct child of a primary ("P") account must share its TypeCode. Only the first
    ''' mismatching child is reported.
    ''' </summary>
    Private Shared Function CheckPrimarySubTypeCodes() As Boolean
        Dim lstPrimaryAccounts As List(Of clsGXAccounts)
        Dim lstSecondaryAccounts As List(Of clsGXAccounts) = New List(Of clsGXAccounts)

        Dim lstAccounts As List(Of clsGXAccounts) = mgrGXAccounts.GetAllAccounts()

        lstPrimaryAccounts = lstAccounts.FindAll(Function(account) account.ClassCode = "P")

        For Each AccountPrimary As clsGXAccounts In lstPrimaryAccounts
            ' Scans all accounts once for each primary account, so cost grows with primaries times
            ' accounts.
            lstSecondaryAccounts = lstAccounts.FindAll(Function(x) x.ParentAccountID = AccountPrimary.AccountID AndAlso x.TypeCode <> AccountPrimary.TypeCode)
            If lstSecondaryAccounts.Count > 0 Then
                Dim accountHasIncorrectType As clsGXAccounts = lstSecondaryAccounts.Item(0)
                glbError.SetError(-468041952, accountHasIncorrectType.AccountDropDownString, AccountPrimary.AccountDropDownString, utlMsg.GetString(-1182978862, "", "", ""))
                Return False
            End If

        Next

        Return True

    End Function

    Private Shared Function DoubleReverses() As Boolean

        '' Check database for any duplicate Reversals
        If Not prvGXTransactions.HealthCheckDoubleReversals() Then
            Call glbError.SetError(-364550608, utlMsg.GetString(-1182978862, "", "", ""), "", "")
            Return False
        End If

        Return True

    End Function

    Private Shared Function ARAPBalances() As Boolean

        ' Check that we didn't get corrupted data by comparing sum of ARAP and the control account
        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetMostRecentFiscalYear()
        ' Indexed by account ID below, so a control account missing from this dictionary throws
        ' KeyNotFoundException.
        Dim objAccountBalances As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances(objFiscalYear)

        ' Check Accounts Receivable consistency with GJ and ARAP               
        Dim decARAPTotalBalance As Decimal = 0
        ' Open receivable balances plus general journal postings to the receivables control
        ' account must equal that account's balance for the most recent fiscal year. Example:
        ' 1,200 open plus 300 from GJ must match a control balance of 1,500.
        For Each objReceivables As clsGXChargesAndPayments In mgrGXChargesAndPayments.GetReceivablesForFiscalYear(objFiscalYear.FiscalYearID)
            decARAPTotalBalance += objReceivables.Balance
        Next
        Dim decGJBalance As Decimal = mgrGXBalances.GetTransactionTotalGJ(objFiscalYear, mgrGXMandatoryAccountSettings.Settings().AccountsReceivableAccountID).Balance
        ' Exact Decimal comparison with no tolerance, so a one-cent difference fails the check.
        If decARAPTotalBalance + decGJBalance <> objAccountBalances(mgrGXMandatoryAccountSettings.Settings().AccountsReceivableAccountID).Balance Then
            glbError.SetError(-909223331, utlMsg.GetString(-1182978862, "", "", ""), "", "")
            Return False
        End If

        ' Same with payables
        Dim decAPTotalBalance As Decimal = 0
        For Each objPayables As clsGXChargesAndPayments In mgrGXChargesAndPayments.GetPayablesForFiscalYear(objFiscalYear.FiscalYearID)
            decAPTotalBalance += objPayables.Balance
        Next
        ' Payable credit notes from contact balances at the fiscal year end date reduce the
        ' payables total before it is compared.
        For Each objCreditNotes As clsGXContactBalance In mgrGXBalances.GetContactBalances(objFiscalYear.FiscalYearEnd).Values
            decAPTotalBalance -= objCreditNotes.PayableCreditNotes
        Next
        decGJBalance = mgrGXBalances.GetTransactionTotalGJ(objFiscalYear, mgrGXMandatoryAccountSettings.Settings().AccountsPayableAccountID).Balance

        If decAPTotalBalance + decGJBalance <> objAccountBalances(mgrGXMandatoryAccountSettings.Settings().AccountsPayableAccountID).Balance Then
            glbError.SetError(-970195016, utlMsg.GetString(-1182978862, "", "", ""), "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Walks accounts in the order GetListAll returns them, and the result depends on that order.
    ''' Each header "H" must be closed by a total "T" before another header, before the account
    ''' category changes and before the list ends. Example: H, detail, T passes; H, detail, H fails
    ''' at the second header.
    ''' </summary>
    Private Shared Function AccountHeaderTotal() As Boolean

        Dim lstAccounts As List(Of clsGXAccounts) = prvGXAccounts.GetListAll()
        Dim lastAccount As clsGXAccounts = Nothing
        Dim lastControlAccount As clsGXAccounts = Nothing
        Dim headerCheck As clsGXAccounts = Nothing
        ' True while a header is open and its total has not been seen yet.
        Dim controlAccountStack As Boolean = False

        For Each acc As clsGXAccounts In lstAccounts

            ' lastControlAccount only names the category in the error message.
            If lastControlAccount Is Nothing Then lastControlAccount = acc

            If Not lastAccount Is Nothing Then
                If acc.AccountCategory <> lastAccount.AccountCategory Then
                    ' A category change inside an open header block fails.
                    If controlAccountStack Then
                        glbError.SetErrorWithHelpUrl(-1968769421, mgrGXStatic.genmCeresLinks.HealthCheckCode4HeaderTotal, utlMsg.GetString(1600681108, "", "", ""), LCase(mgrGXStatic.StText(mgrGXStatic.genmIStatic.AccountCategory, CInt(lastControlAccount.AccountCategory))), "")
                        Return False
                    Else
                        lastControlAccount = acc
                    End If
                End If
            End If

            Select Case acc.ClassCode
                Case "H" 'Header
                    If controlAccountStack Then
                        glbError.SetErrorWithHelpUrl(-1968769418, mgrGXStatic.genmCeresLinks.HealthCheckCode4HeaderTotal, utlMsg.GetString(1600681108, "", "", ""), acc.AccountNumberStringFull, "")
                        Return False
                    Else
                        controlAccountStack = True
                        lastControlAccount = acc
                    End If
                Case "T" 'Primary Total
                    If controlAccountStack Then
                        controlAccountStack = False
                        lastControlAccount = acc
                    Else
                        glbError.SetErrorWithHelpUrl(-1968769419, mgrGXStatic.genmCeresLinks.HealthCheckCode4HeaderTotal, utlMsg.GetString(1600681108, "", "", ""), acc.AccountNumberStringFull, "")
                        Return False
                    End If
            End Select
            lastAccount = acc
        Next

        ' A header still open after the last account fails the same way as at a category change.
        If controlAccountStack Then
            glbError.SetErrorWithHelpUrl(-1968769421, mgrGXStatic.genmCeresLinks.HealthCheckCode4HeaderTotal, utlMsg.GetString(1600681108, "", "", ""), LCase(mgrGXStatic.StText(mgrGXStatic.genmIStatic.AccountCategory, CInt(lastControlAccount.AccountCategory))), "")
            Return False
        End If

        Return True

    End Function

End Class
