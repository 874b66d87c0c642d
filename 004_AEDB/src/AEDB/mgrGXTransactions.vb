' Gathers the transaction-related queries and rules behind one set of shared functions, so callers
' never reach the data layer directly. Most members pass their arguments straight to the
' prvGXTransactions or prvGXTransactionDetails data classes and return that result unchanged. A
' few run SQL themselves through glbConnections.Connection; on an exception they record and show
' it through glbError, then return a default value instead of throwing. The rest is bookkeeping
' logic with no database state: mapping detail types to account types, building tax-code lists,
' deciding how an opening balance may be edited or validated, and testing whether a memorized
' transaction is in balance. None of the members keep state between calls, so they can be called
' in any order.
Namespace AEDB
Friend Class mgrGXTransactions

    '*******************************************************************************
    'Object-specific
    Public Shared Function GetByKey(ByVal strTransactionID As String) As clsGXTransactions
        ' Each Get*ByKey function returns whatever the data class finds for the ID; the data class
        ' alone decides how a missing key is reported.
        Return prvGXTransactions.GetByKey(strTransactionID)
    End Function
    Public Shared Function GetOldDetailByKey(ByVal strTransactionDetailID As String) As clsGXOldBankRecTransactionDetails
        Return prvGXOldBankRecTransactionDetails.GetByKey(strTransactionDetailID)
    End Function
    Public Shared Function GetDetailByKey(ByVal strTransactionDetailID As String) As clsGXTransactionDetails
        Return prvGXTransactionDetails.GetByKey(strTransactionDetailID)
    End Function
    Public Shared Function GetDetailsListForTransactionID(ByVal strTransactionID As String) As Collections.Generic.List(Of clsGXTransactionDetails)
        Return prvGXTransactionDetails.GetListByTransactionID(strTransactionID)
    End Function
    Public Shared Function GetDetailsDictionaryForTransactionID(ByVal strTransactionID As String) As Collections.Generic.Dictionary(Of String, clsGXTransactionDetails)
        Return prvGXTransactionDetails.GetDictionaryByTransactionID(strTransactionID)
    End Function

    '*******************************************************************************
    'General
    Public Shared Function GetMaxTransactionDate() As Date?
        Try
            ' The result is nullable so an empty or failed lookup can come back as Nothing rather
            ' than as a fabricated date; GetMaxTransactionDateMonthEnd checks for this.
            Return glbConnections.Connection.GetItemDateTime("SELECT Max(TransactionDate) FROM Transactions")
        Catch ex As Exception
            glbError.SetError(ex)
            glbError.ShowError()
            Return Nothing
        End Try
    End Function
    Public Shared Function GetLastTransaction() As clsGXTransactions
        ' Depends on GetMaxAuditNumber, so the transaction with the highest audit number counts as
        ' the last one; if that query fails, audit number 0 is looked up instead.
        Return prvGXTransactions.GetByAuditNumber(GetMaxAuditNumber)
    End Function
    Public Shared Function GetMaxAuditNumber() As Integer
        Try
            Return glbConnections.Connection.GetItemInteger("SELECT Max(AuditNumber) FROM Transactions")
        Catch ex As Exception
            glbError.SetError(ex)
            glbError.ShowError()
            ' Zero is the fallback after the error has been shown, so callers cannot tell a failed
            ' query from a table with no audits.
            Return 0
        End Try
    End Function
    Public Shared Function GetMaxTransactionDateMonthEnd() As Date
        Try
            Dim dtmMaxDate As Date? = GetMaxTransactionDate()
            ' For a Date return type, Nothing becomes the default Date value, not a null, so
            ' callers get the minimum date when no transactions exist.
            If dtmMaxDate Is Nothing Then Return Nothing
            Dim dtmMonthEnd As Date
            Dim dtmMonthStart As Date
            ' Moves one month forward and takes the first of that month, using the shifted value's
            ' own year and month, so a December date rolls into January of the next year instead
            ' of building month 13.
            dtmMonthStart = New Date(dtmMaxDate.Value.AddMonths(1).Year, dtmMaxDate.Value.AddMonths(1).Month, 1)
            ' Stepping back one day from the next month's first day gives the true last day
            ' whatever the month length. For example, a date on the 14th of February becomes March
            ' 1, then the 28th or 29th of February.
            dtmMonthEnd = dtmMonthStart.AddDays(-1)
            Return dtmMonthEnd
        Catch ex As Exception
            glbError.SetError(ex)
            glbError.ShowError()
            Return Nothing
        End Try
    End Function
    Public Shared Function GetCountInventoryWithoutDetail(ByVal strAccountID As String) As Integer
        ' Like the other detail lookups below, the filtering by account, date range, reversals and
        ' reconciliation is done entirely in prvGXTransactionDetails.
        Return prvGXTransactionDetails.GetCountInventoryWithoutDetail(strAccountID)
    End Function
    Public Shared Function GetDetailsListByAccountID(ByVal strAccountID As String, ByVal blnNoReversals As Boolean) As Collections.Generic.List(Of clsGXTransactionDetails)
        Return prvGXTransactionDetails.GetListByAccountID(strAccountID, blnNoReversals)
    End Function
    Public Shared Function GetDetailsDictionaryByAccountIDAndDate(ByVal strAccountID As String, ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnNoReversals As Boolean) As Collections.Generic.Dictionary(Of String, clsGXTransactionDetails)
        Return prvGXTransactionDetails.GetDictionaryByAccountIDAndDate(strAccountID, dtmMinDate, dtmMaxDate, blnNoReversals)
    End Function
    Public Shared Function GetDetailsListByAccountIDAndDate(ByVal strAccountID As String, ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnNoReversals As Boolean) As Collections.Generic.List(Of clsGXTransactionDetails)
        Return prvGXTransactionDetails.GetListByAccountIDAndDate(strAccountID, dtmMinDate, dtmMaxDate, blnNoReversals)
    End Function
    Public Shared Function GetUnreconciledDetailsListByAccountIDAndData(ByVal strAccountID As String, ByVal dtmAsAtData As Date) As Collections.Generic.List(Of clsGXTransactionDetails)
        Return prvGXTransactionDetails.GetUnreconciledListByAccountIDAndDate(strAccountID, dtmAsAtData)
    End Function
    Public Shared Function GetUnreconciledReversedDetailsListByAccountIdAndData(ByVal strAccountID As String, ByVal dtmAsAtData As Date) As Collections.Generic.List(Of clsGXTransactionDetails)
        Return prvGXTransactionDetails.GetUnreconciledReversedListByAccountIDAndDate(strAccountID, dtmAsAtData)
    End Function

    Public Shared Function GetTransactionDateByTaxReturnNumber(ByVal sTaxType As String, ByVal intReturnNumber As Integer) As Date
        Try
            'the tax type is part of a column name, so only plain word characters are allowed
            If sTaxType IsNot Nothing AndAlso Not System.Text.RegularExpressions.Regex.IsMatch(sTaxType, "^\w*$") Then Return Nothing
            'get the latest transaction date for the given tax type and return number
            Return glbConnections.Connection.GetItemDateTime("Select TransactionDate From Transactions where " & sTaxType & "ReturnNumber = " & intReturnNumber & " order by TransactionDate Desc")
        Catch ex As Exception
            'show error
            glbError.SetError(ex)
            glbError.ShowError()
            ' The default Date value is returned after the error is shown, the same fallback used
            ' when the tax type is rejected.
            Return Nothing
        End Try
    End Function

    Public Shared Function GetNextAuditNumber() As Integer
        ' The next audit number is computed by the data class; nothing here reserves it, so the
        ' caller must use it before another transaction is saved.
        Return prvGXTransactions.GetNextAuditNumber
    End Function

    ''' <summary>
    ''' Builds the pick list for a description box: active contacts whose type matches the
    ''' transaction type come first, then every earlier unique description of that type that is not
    ''' already a contact name.
    ''' </summary>
    Public Shared Function LoadDescriptionHistory(ByVal strTransactionType As String) As Collections.Generic.List(Of agxListItemString)
        Dim lstReturn As New List(Of agxListItemString)
        Dim lstContactNames As New List(Of String)
        ' Types D and R draw on customers, W and P on suppliers; any other type gets no contact
        ' entries, only the description history.
        If strTransactionType = "D" Or strTransactionType = "R" Then
            For Each objContact As clsGXContacts In mgrGXContacts.GetActiveListByContactType(mgrGXStatic.genmContactType.Customer)
                lstReturn.Add(New agxListItemString(objContact.ContactID, objContact.GeneralDisplayName))
                ' Display names are collected separately so that the Contains check below can drop
                ' history text that would duplicate a contact entry.
                lstContactNames.Add(objContact.GeneralDisplayName)
            Next
        End If
        If strTransactionType = "W" Or strTransactionType = "P" Then
            For Each objContact As clsGXContacts In mgrGXContacts.GetActiveListByContactType(mgrGXStatic.genmContactType.Supplier)
                lstReturn.Add(New agxListItemString(objContact.ContactID, objContact.GeneralDisplayName))
                lstContactNames.Add(objContact.GeneralDisplayName)
            Next
        End If
        For Each objItem As agxListItemString In prvGXTransactions.GetUniqueDescriptionsAsListItems(strTransactionType)
            ' List(Of String).Contains uses exact string equality, so a description that differs
            ' only in letter case from a contact name is still added.
            If Not lstContactNames.Contains(objItem.Text) Then
                ' History entries carry an empty ID, which tells them apart from contact entries
                ' that carry a ContactID.
                lstReturn.Add(New agxListItemString(String.Empty, objItem.Text))
            End If
        Next
        ' The combined list is ordered by agxListItemString's own default comparison, so contacts
        ' and history entries are mixed together after sorting.
        lstReturn.Sort()
        Return lstReturn
    End Function

    'transactions
    Public Shared Function GetTransactionsRecent(ByVal intRows As Integer) As Collections.Generic.List(Of clsGXTransactions)
        ' This overload reads the user's ShowReversed preference; the overload below lets the
        ' caller choose explicitly.
        Return prvGXTransactions.GetListRecent(intRows, mgrGXPreferences.Settings.ShowReversed)
    End Function
    Public Shared Function GetTransactionsRecent(ByVal intRows As Integer, ByVal blnShowReversed As Boolean) As Collections.Generic.List(Of clsGXTransactions)
        Return prvGXTransactions.GetListRecent(intRows, blnShowReversed)
    End Function
    Public Shared Function GetTransactionsByDate(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date) As Collections.Generic.List(Of clsGXTransactions)
        Return prvGXTransactions.GetByDate(dtmMinDate, dtmMaxDate)
    End Function
    Public Shared Function GetTransactionsByTransactionType(ByVal strTransactionType As String, ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date) As Collections.Generic.List(Of clsGXTransactions)
        Return prvGXTransactions.GetByTransactionTypeAndDate(strTransactionType, dtmMinDate, dtmMaxDate)
    End Function
    Public Shared Function GetTransactionsByScreenAndDate(ByVal strScreen As String, ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date) As Collections.Generic.List(Of clsGXTransactions)
        Return prvGXTransactions.GetByScreenAndDate(strScreen, dtmMinDate, dtmMaxDate)
    End Function
    Public Shared Function GetTransactionsByAuditNumberRange(ByVal intAuditNumberMin As Integer, ByVal intAuditNumberMax As Integer) As Collections.Generic.List(Of clsGXTransactions)
        Return prvGXTransactions.GetByAuditNumberRange(intAuditNumberMin, intAuditNumberMax)
    End Function
    Public Shared Function GetTransactionByAuditNumber(ByVal intAuditNumber As Integer) As clsGXTransactions
        Return prvGXTransactions.GetByAuditNumber(intAuditNumber)
    End Function
    Public Shared Function GetListAll() As Collections.Generic.List(Of clsGXTransactions)
        Return prvGXTransactions.GetListAll()
    End Function

    ''' <summary>
    ''' Maps a detail type code to the account type code its account must have; several detail types
    ''' share one account type. For example, "1", "2" and "3" all give "R", and "K" and "T" both
    ''' give "A".
    ''' </summary>
    Public Shared Function GetTransactionDetailAccountType(ByVal strTransactionDetailType As String) As String
        '************************************************************************
        'Purpose:  Converts a Detail Type to the Account Type for the associated detail account
        '  Cash (E) Or Non-Cash (I)
        Select Case strTransactionDetailType
            ' Detail types X, Y, G and H give an empty result because their account is not fixed
            ' by the detail type alone.
            Case "X" : Return String.Empty  'vendor (GL or Payable depending on ledger; Detail AccountID empty)
            Case "Y" : Return String.Empty  'general details (contain account ID)
            Case "G" : Return String.Empty  'customer (GL or Receivable depending on ledger; Detail AccountID empty)
            Case "H" : Return String.Empty  'employee (Customer or Supplier; Detail AccountID empty)

            'Cash
            Case "E" : Return "E"           'cash detail (contain account ID)
            Case "I" : Return "I"           'contra cash detail (contain account ID)

            'Non-Cash
            Case "B" : Return "B"           'GL detail (contain account ID)
            Case "3" : Return "R"           'AP detail (contain account ID)
            Case "1" : Return "R"           'AR detail (contain account ID)
            Case "2" : Return "R"           'Rev Payable/Receivable (contain account ID)

            Case "V" : Return "V"           'Inventory (contain account ID)
            Case "C" : Return "C"           'GIC Inventory
            Case "F" : Return "C"           'Rev GIC Inventory
            Case "N" : Return "N"           'Mutual Fund Inventory
            Case "L" : Return "N"           'Rev Mutual Fund Inventory
            Case "A" : Return "A"           'Inventory Detail Bal Sheet (contain account ID)
            Case "K" : Return "A"           'Inventory Detail GIC Bal Sheet (contain account ID)
            Case "Q" : Return "Q"           'Inventory Detail Mutual Fund Bal Sheet (contain account ID)
            Case "D" : Return "D"           'no value entered yet

            Case "S" : Return "P"           'Prepaid (contain account ID)
            Case "T" : Return "A"           'Accrued Bal Sheet (contain account ID)
            Case "U" : Return "L"           'Capital Leases (contain account ID)
            Case "M" : Return "L"           'Rev Capital Leases (contain account ID)
            Case "W" : Return "L"           'Notes and Loans (contain account ID)

            ' Any code not listed, including lowercase letters, since the comparison is an exact
            ' string match, gives an empty string just like the contact-style types above.
            Case Else : Return String.Empty
                'Q  Inventory Detail Commodity Bal Sheet (contain account ID)
                'H  Employee, not used
                'I  Contras are saved as a separate transaction with "T"ransfer transaction type so I is approp for specific Trowing Screen usage only

        End Select
    End Function

    Public Shared Function GetLastAgriStabilityCommodityIDUsedByAccountID(ByVal strAccountID As String) As String
        Return prvGXTransactionDetails.GetLastAgriStabilityCommodityIDUsedByAccountID(strAccountID)
    End Function
    Public Shared Function GetCheques(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnShowPrinted As Boolean) As Collections.Generic.List(Of clsGXTransactions)
        Return prvGXTransactions.GetChequeTransactions(dtmMinDate, dtmMaxDate, blnShowPrinted)
    End Function
    Public Shared Function GetInvoices(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnShowPrinted As Boolean) As Collections.Generic.List(Of clsGXTransactions)
        Return prvGXTransactions.GetInvoiceTransactions(dtmMinDate, dtmMaxDate, blnShowPrinted)
    End Function
    ''' <summary>
    ''' Returns an empty string unless computer cheques are enabled, the transaction is not type D
    ''' and an account is given; only then is the account's stored next cheque number used.
    ''' </summary>
    Public Shared Function GetNextChequeNumber(ByVal strAccountID As String, ByVal strTransactionType As String) As String
        If Not mgrGXPreferences.Settings.UseComputerCheques Then Return String.Empty
        If strTransactionType = "D" Then Return String.Empty
        If strAccountID = String.Empty Then Return String.Empty
        ' GetAccount is called on the given ID with no further check, so the account is expected
        ' to exist.
        Return mgrGXAccounts.GetAccount(strAccountID).NextChequeNumber
    End Function

    ''' <summary>
    ''' Returns agxListItemString entries in the same order as the static TaxesColumnTrans list,
    ''' filtered by which of GST and PST are in use.
    ''' </summary>
    Public Shared Function GetTaxEvaluationCodeDataTableNew(ByVal sUseGST As String, ByVal sUsePST As String) As ArrayList

        '***********************************************************************************************
        'Purpose:  This function returns a arraylist of tax codes based on the parameters.
        '
        '
        Dim arlItems As New ArrayList
        Dim bUseGST As Boolean
        Dim bUsePST As Boolean
        Dim English As String = String.Empty
        Dim French As String = String.Empty

        ' Only an exact "Y" turns a tax on; Nothing, "N" or a lowercase "y" all count as off.
        bUseGST = (sUseGST = "Y")
        bUsePST = (sUsePST = "Y")

        'check Validity
        'If the evaluation code parameter is "Y", data Row 
        'determines whether or not the tax is valid or not
        'to evaluate via tax evaluation code
        If Not bUseGST And Not bUsePST Then
            'do NOT need to populate taxcodes based on evaluation codes
            Return arlItems
        End If

        'use the translation dictionary to build a datatable with the available evaluations
        'loop through the sst list array and build a row for each
        For Each objItem As agxListItemString In mgrGXStatic.StSList(mgrGXStatic.genmSStatic.TaxesColumnTrans)
            ' Codes B, T and A are kept only when both taxes are in use.
            If objItem.ID = "B" Or objItem.ID = "T" Or objItem.ID = "A" Then
                If bUseGST And bUsePST Then arlItems.Add(New agxListItemString(objItem.ID, objItem.EnglishText, objItem.FrenchText))
            End If
            If objItem.ID = "G" Then
                If bUseGST Then
                    English = objItem.EnglishText
                    French = objItem.FrenchText
                    If Not bUsePST Then
                        'strip out the extraneous PST text from the GST evaluation string
                        English = English.Substring(0, InStr(objItem.EnglishText, "(") - 1)
                        French = French.Substring(0, InStr(objItem.FrenchText, "(") - 1)
                    End If
                    arlItems.Add(New agxListItemString(objItem.ID, English, French))
                End If
            End If
            ' P mirrors the G branch: it is kept when PST is on and is shortened the same way when
            ' GST is off.
            If objItem.ID = "P" Then
                If bUsePST Then
                    English = objItem.EnglishText
                    French = objItem.FrenchText
                    If Not bUseGST Then
                        'strip out the extraneous GST text from the PST evaluation string
                        English = English.Substring(0, InStr(objItem.EnglishText, "(") - 1)
                        French = French.Substring(0, InStr(objItem.FrenchText, "(") - 1)
                    End If
                    arlItems.Add(New agxListItemString(objItem.ID, English, French))
                End If
            End If
            ' Code N is kept whenever this loop runs, which means at least one tax is in use.
            If objItem.ID = "N" Then arlItems.Add(New agxListItemString(objItem.ID, objItem.EnglishText, objItem.FrenchText))
        Next objItem

        Return arlItems

    End Function

    ''' <summary>
    ''' Sets four ByRef flags that tell the opening-balance editor whether to show quantity and
    ''' balance, whether the row is read-only, and whether the special entry path is required. Every
    ''' flag is cleared first, so each early exit leaves them all False.
    ''' </summary>
    Public Shared Sub CanEditOpeningBalance(ByVal objAccount As clsGXAccounts, ByRef blnShowQty As Boolean, ByRef blnShowBal As Boolean, ByRef blnReadOnly As Boolean, ByRef blnMustUseSpecial As Boolean)
        'NOTE: only called from OB tree if clsGXAccountSummary.IsPostable = True
        blnShowQty = False
        blnShowBal = False
        blnReadOnly = False
        blnMustUseSpecial = False
        If Not objAccount.IsPostable Then Exit Sub  'cannot have an OB if there are subs
        ' Select Case takes the first matching case in order, so an account that matches a
        ' mandatory setting never reaches the type-code rules under Case Else.
        Select Case objAccount.AccountID
            Case mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID 'not possible because retained earnings are 0; never shows
                Exit Sub
            ' The four sales-tax accounts show their balance but only as read-only.
            Case mgrGXMandatoryAccountSettings.Settings.GSTPaidAccountID, mgrGXMandatoryAccountSettings.Settings.GSTReceivedAccountID, mgrGXMandatoryAccountSettings.Settings.PSTPaidAccountID, mgrGXMandatoryAccountSettings.Settings.PSTReceivedAccountID
                blnShowQty = False
                blnShowBal = True
                blnReadOnly = True
            Case mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID, mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID
                ' Receivable and payable accounts end up read-only with neither quantity nor
                ' balance shown, because the other flags keep their cleared values.
                blnReadOnly = True
            Case Else
                If objAccount.TypeCode = "E" Or objAccount.TypeCode = "I" Then Exit Sub  'cannot have opening cash or contra cash
                'handle type-specific details
                Select Case objAccount.TypeCode
                    ' These types show a balance only; no quantity is entered for them.
                    Case "B", "R", "C", "N", "L"
                        blnShowQty = False 'c and n do not know their quantities
                        blnShowBal = True
                    Case "V"
                        blnShowQty = True
                        blnShowBal = True
                        'DIRTY THING!
                        If prvGXTransactionDetails.HasOpeningBalance(objAccount.AccountID) Then blnMustUseSpecial = True
                        Exit Sub
                    Case Else
                        ' Every other type code shows both quantity and balance and stays
                        ' editable.
                        blnShowQty = True
                        blnShowBal = True
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' On failure, records an error through glbError and returns False; it does not show the error,
    ''' so the caller decides how to report it.
    ''' </summary>
    Public Shared Function ValidateOpeningBalance(ByVal objAccount As clsGXAccountBalance) As Boolean
        If objAccount.TypeCode = "V" Then
            'qty and balance for inventory must be same sign if both are entered
            If objAccount.Quantity < 0 Or objAccount.Balance < 0 Then
                glbError.SetError(42, 21, objAccount.AccountNumber)
                Return False
            End If
            ' An inventory row fails with code 1994 when exactly one of quantity and balance is
            ' zero and the other positive. For example, a quantity of 10 with a balance of 0
            ' fails, while both zero passes.
            If (objAccount.Quantity = 0 And objAccount.Balance > 0) Or _
            (objAccount.Quantity > 0 And objAccount.Balance = 0) Then
                glbError.SetError(1994, 21, objAccount.AccountNumber, objAccount.AccountNumberString)
                Return False
            End If
        Else
            'qty >0 and bal = 0
            If objAccount.Quantity > 0 And objAccount.Balance = 0 Then
                glbError.SetError(5479, 21, objAccount.AccountNumber, objAccount.AccountNumberString)
                Return False
            End If
        End If
        Return True
    End Function

    Public Shared Function GetReversedOriginalAuditByDetailID(ByVal strTransactionDetailID As String) As Integer
        Return prvGXTransactions.GetReversedOriginalAuditByDetailID(strTransactionDetailID)
    End Function
    Public Shared Function GetReversedOriginalAuditByTransactionID(ByVal strTransactionDetailID As String) As Integer
        Return prvGXTransactions.GetReversedOriginalAuditByTransactionID(strTransactionDetailID)
    End Function

    ''' <summary>
    ''' Uses the ContactID of the first detail of type G or X found in the transaction's detail
    ''' list.
    ''' </summary>
    Public Shared Function GetVendorForRecPay(ByVal iTransactionID As String) As AEDB.clsGXContacts

        Dim sVendorID As String = ""
        Dim lstDetail As Generic.List(Of clsGXTransactionDetails) = GetDetailsListForTransactionID(iTransactionID)
        For Each objDetail As clsGXTransactionDetails In lstDetail
            If objDetail.TransactionDetailType = "G" Or _
              objDetail.TransactionDetailType = "X" Then
                sVendorID = objDetail.ContactID
                Exit For
            End If
        Next objDetail

        ' If no such detail exists, an empty ID is passed to GetContact, and its result for that
        ' ID is returned as is.
        Return mgrGXContacts.GetContact(sVendorID)

    End Function

    ''' <summary>
    ''' Returns the net imbalance of a memorized transaction: the opposite-side total minus the
    ''' same-side total. Zero means it balances, and the sign shows which side is larger.
    ''' </summary>
    Public Shared Function IsOutOfBalance(ByVal objTransHdr As clsGXMemorizedTransactions, ByVal dicDetail As Dictionary(Of Integer, clsGXMemorizedTransactionDetails)) As Decimal
        Dim decHdrAmount As Decimal = objTransHdr.Amount
        Dim decOpposite As Decimal
        Dim decSame As Decimal
        ' The header amount seeds one side according to the transaction type. Any other type seeds
        ' nothing, so both totals start at zero and only the details count.
        Select Case objTransHdr.TransactionType
            Case "W", "D", "I", "B", "P", "R"
                Select Case objTransHdr.TransactionType
                    Case "W" : decSame = decHdrAmount
                    Case "D" : decOpposite = decHdrAmount
                    Case "I" : decOpposite = decHdrAmount
                    Case "B" : decSame = decHdrAmount
                    Case "P" : decSame = decHdrAmount
                    Case "R" : decOpposite = decHdrAmount
                End Select
        End Select
        Dim enumDic As IDictionaryEnumerator = dicDetail.GetEnumerator()
        Dim decAmt As Decimal
        Dim bOpposite As Boolean
        Dim bNegative As Boolean
        While enumDic.MoveNext
            Dim objDetail As clsGXMemorizedTransactionDetails = CType(enumDic.Value, clsGXMemorizedTransactionDetails)
            ' Each detail counts at its total plus GST, and a detail whose sum is zero is skipped.
            decAmt = objDetail.Total + objDetail.GSTAmount
            If decAmt <> 0 Then
                'positive amounts treated as opposite, negative treated as same but calc looks at net amt
                bOpposite = (mgrGXStatic.StTransactionDetailType(objDetail.TransactionDetailType).DefaultColumn = "D")
                If decAmt >= 0 Then
                    bNegative = False
                Else
                    bNegative = True
                    decAmt = Math.Abs(decAmt)
                End If
                ' Example: header W for 100 puts 100 on the same side. A detail with a D default
                ' column, a Total of 90 and GST of 10 adds 100 to the opposite side, so the result
                ' is 100 minus 100, which is 0.
                If (bOpposite And Not bNegative) Or (Not bOpposite And bNegative) Then
                    decOpposite += decAmt
                Else
                    decSame += decAmt
                End If
            End If
        End While
        ' The totals are plain sums, so the order in which the dictionary returns details does not
        ' affect the result.
        Return decOpposite - decSame
    End Function

End Class
End Namespace
