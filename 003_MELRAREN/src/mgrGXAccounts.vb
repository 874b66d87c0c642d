Class mgrGXAccounts
    ' Convert numeric account number to string format and account number category enum from numeric account number.
    Public Shared Function GetAccountNumberFilterString(intAccountNumber As Integer) As String
        Dim intBase As Integer
        Dim intSub As Integer
        intBase = intAccountNumber \ 100
        intSub = intAccountNumber Mod 100
        ' Four patterns are joined with "|". For 123405 the result is
        ' "123405|1234-05|12345|1234-5". A sub of 0 formats as "" with "##", so the last two parts
        ' become "1234" and "1234-".
        Return Join(New String() {intAccountNumber.ToString("######"), intAccountNumber.ToString("####-##"), intBase.ToString("####") + intSub.ToString("##"), intBase.ToString("####") + "-" + intSub.ToString("##")}, "|")
    End Function

    Public Shared Function GetCategoryForAccountNumber(intAccountNumber As Integer) As mgrGXStatic.genmAccountCategory
        ' The hundred-thousands digit is the category, so 523400 gives 5.
        Return CType(intAccountNumber \ 100000, mgrGXStatic.genmAccountCategory)
    End Function
#Region "GetAccount, Inventory and Gl Account lists"
    Public Shared Function GetAccount(strAccountID As String) As clsGXAccounts
        Return prvGXAccounts.GetByKey(strAccountID)
    End Function

    Public Shared Function GetAccountByAccountNumber(intAccountNumber As Integer) As clsGXAccounts
        Return prvGXAccounts.GetByAccountNumber(intAccountNumber)
    End Function

    Public Shared Function GetAccountsWithInventoryDetail(blnActive As Boolean?) As List(Of clsGXAccounts)
        Return prvGXAccounts.GetListWithCommodities(blnActive)
    End Function
    Public Shared Function GetAccountsByType(strTypeCode As String, Optional blnPostable As Boolean = False) As List(Of clsGXAccounts)
        Return prvGXAccounts.GetListByType(strTypeCode, blnPostable)
    End Function
    Public Shared Function GetAllAccounts() As List(Of clsGXAccounts)
        Return prvGXAccounts.GetListAll()
    End Function
    Public Shared Function GetAllAccountsWithBalances() As List(Of clsGXAccounts)
        Dim lstAccounts As List(Of clsGXAccounts)
        Dim dicBalances As Dictionary(Of String, clsGXAccountBalance)
        lstAccounts = prvGXAccounts.GetListAll()
        dicBalances = mgrGXBalances.GetAccountBalances()
        ' Every account must have an entry in dicBalances. The Dictionary indexer throws
        ' KeyNotFoundException for a missing AccountID.
        lstAccounts.ForEach(Sub(x) x.AccountBalance = dicBalances(x.AccountID))
        Return lstAccounts
    End Function

    Public Shared Function GetInventoryAdjustmentAccountIDs() As List(Of String)
        Return prvGXAccounts.GetInventoryAdjustmentAccountIDs()
    End Function

    Public Shared Function GetAccountIDsUsedAsCashOnHand() As List(Of String)
        Return prvGXAccounts.GetAccountIDsUsedAsCashOnHand()
    End Function

    Public Shared Function CountByT1163CodeIDTypeCode(strT1163CodeID As String, strTypeCode As String) As Integer
        Return prvGXAccounts.CountByT1163CodeIDTypeCode(strT1163CodeID, strTypeCode)
    End Function

    Public Shared Function GetAccountsDictionary() As Dictionary(Of String, clsGXAccounts)
        Return prvGXAccounts.GetDictionaryAll()
    End Function

#End Region
    Public Shared Function GetAccountListByAccountIDs(lst As List(Of String)) As List(Of clsGXAccounts)
        ' An empty list returns early rather than building "AccountID in ()", which is not valid
        ' SQL.
        If lst.Count = 0 Then
            Return New List(Of clsGXAccounts)
        Else
            Return prvGXAccounts.GetList("AccountID in (" + utlData.DbStringList(lst) + ") ", "")
        End If
    End Function

    Public Shared Function GetAccountListByExpenseCategories(Optional intCategory As Integer = 0) As List(Of clsGXAccounts)
        If intCategory = 0 Then
            ' Category 0 means any account whose ExpenseCategory is not blank.
            Return prvGXAccounts.GetList("ExpenseCategory <> '' ", "")
        Else
            Return prvGXAccounts.GetList("ExpenseCategory = " & intCategory & " ", "")
        End If
    End Function

#Region "Get Active accounts"
    Public Shared Function GetActiveAccounts(intAccountNumberMin As Integer, intAccountNumberMax As Integer) As List(Of clsGXAccounts)
        Return prvGXAccounts.GetActiveListByRange(intAccountNumberMin, intAccountNumberMax)
    End Function
    Public Shared Function GetActiveAccounts(intAccountNumberMin As Integer, intAccountNumberMax As Integer, intOption As mgrGXStatic.genmPostable) As List(Of clsGXAccounts)
        'This function gets a list of accounts based on an account number range, and postable option
        Select Case intOption
            ' All and Postable give the same list. Options not listed here return Nothing, so
            ' callers must check for it.
            Case mgrGXStatic.genmPostable.All, mgrGXStatic.genmPostable.Postable
                Return prvGXAccounts.GetActiveListByRange(intAccountNumberMin, intAccountNumberMax)
            Case mgrGXStatic.genmPostable.UserPostable
                Return prvGXAccounts.GetActiveListByRangeExcludeAccountNumberList(intAccountNumberMin, intAccountNumberMax, GetActiveNonUserPostableAccountsIDList())
            Case Else
                Return Nothing
        End Select
    End Function
    Public Shared Function GetActiveAccounts(intOption As mgrGXStatic.genmPostable) As List(Of clsGXAccounts)
        'This function gets a list of accounts based on postable, user postable or all.
        Select Case intOption
            ' All and Postable both return GetListAll. The other options exclude the mandatory
            ' accounts they name.
            Case mgrGXStatic.genmPostable.All, mgrGXStatic.genmPostable.Postable
                Return prvGXAccounts.GetListAll()
            Case mgrGXStatic.genmPostable.UserPostable
                Return prvGXAccounts.GetActiveListExcludeAccountNumberList(GetActiveNonUserPostableAccountsIDList())
            Case mgrGXStatic.genmPostable.PostableNotCurrent
                Return prvGXAccounts.GetActiveListExcludeAccountNumberList(GetCurrentEarningsAccountIDList())
            Case Else
                Return Nothing
        End Select
    End Function

    Public Shared Function GetActiveAccounts(strType As String, intOption As mgrGXStatic.genmPostable) As List(Of clsGXAccounts)
        'This function gets a list of accounts based on a type, and postable option
        Select Case intOption
            Case mgrGXStatic.genmPostable.All, mgrGXStatic.genmPostable.Postable
                Return prvGXAccounts.GetActiveListByTypeCode(strType)
            Case mgrGXStatic.genmPostable.UserPostable
                Return prvGXAccounts.GetActiveListByTypeCodeExcludeAccountNumberList(strType, GetActiveNonUserPostableAccountsIDList())
            Case Else
                Return Nothing
        End Select
    End Function
    Public Shared Function GetActiveAccountsExclude(strType As String, intOption As mgrGXStatic.genmPostable, strAccountIDToExclude As String) As List(Of clsGXAccounts)
        'This function gets a list of accounts based on a type, and postable option as with 2 parameter list above.
        'The new parameter specifies an account to exclude from the list.
        'The function is used in Purchase of capital asset and must return expense accounts excluding the purchase account.
        Dim lst As New List(Of String)
        ' The excluded ID is added before the Select, so both branches leave it out.
        lst.Add(strAccountIDToExclude)
        Select Case intOption
            Case mgrGXStatic.genmPostable.All, mgrGXStatic.genmPostable.Postable
                Return prvGXAccounts.GetActiveListByTypeCodeExcludeAccountNumberList(strType, lst)
            Case mgrGXStatic.genmPostable.UserPostable
                lst.AddRange(GetActiveNonUserPostableAccountsIDList())
                Return prvGXAccounts.GetActiveListByTypeCodeExcludeAccountNumberList(strType, lst)
            Case Else
                Return Nothing
        End Select
    End Function

    Public Shared Function GetActiveAccountsBookValue() As List(Of clsGXAccounts)
        Return prvGXAccounts.GetActiveListBookValue()
    End Function

    Public Shared Function GetActiveAccountsCommodity(intCommodityType As mgrGXStatic.genmAgriStabilityCommodityType) As List(Of clsGXAccounts)
        Dim lstAccounts As New List(Of clsGXAccounts)
        For Each obj As clsGXAccounts In prvGXAccounts.GetActiveListInventoryDetail
            If obj.AgriStabilityCommodityType = intCommodityType Then
                lstAccounts.Add(obj)
            End If
        Next
        Return lstAccounts
    End Function
    Public Shared Function GetActiveAccountsByCategory(intCategory As Integer) As List(Of clsGXAccounts)
        Return prvGXAccounts.GetActiveListByCategory(intCategory)
    End Function
    Private Shared Function GetCurrentEarningsAccountIDList() As List(Of String)
        Return New List(Of String) From {mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID}
    End Function
    ''' <summary>
    ''' These three mandatory accounts are removed for the UserPostable option.
    ''' </summary>
    Private Shared Function GetActiveNonUserPostableAccountsIDList() As List(Of String)
        Return New List(Of String) From {mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID,
                                         mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID,
                                         mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID}

    End Function
    Public Shared Function GetActivePostableBankAndCreditCard() As List(Of clsGXAccounts)
        '10/17/2006 revise to use typecode
        Dim lst As List(Of clsGXAccounts)
        ' The result lists all type B accounts first, then type R accounts appended after them.
        lst = prvGXAccounts.GetActiveListPostableByTypeCode("B")
        lst.AddRange(prvGXAccounts.GetActiveListPostableByTypeCode("R"))
        Return lst
    End Function

#End Region

    ''' <summary>
    ''' A sub of 0 marks a base account, so 123400 gives False and 123401 gives True.
    ''' </summary>
    Public Shared Function IsAccountNumberSubAccount(intAccountNumber As Integer) As Boolean
        ' When the sub value is not zero, it is assumed that the account is a 
        ' sub account.  This is an appropriate assumption because all old style
        ' 5 digit bank accounts have the sub set to zero.
        Return (GetSubFromAccountNumber(intAccountNumber) > 0)
    End Function

    ''' <summary>
    ''' Integer division drops the sub: 123456 gives 1234.
    ''' </summary>
    Public Shared Function GetBaseFromAccountNumber(intAccountNumber As Integer) As Integer
        Return intAccountNumber \ 100
    End Function
    Public Shared Function GetAccountNumberFromBase(intAccountNumberBase As Integer) As Integer
        Return (intAccountNumberBase * 100)
    End Function

    ''' <summary>
    ''' 123456 gives 56.
    ''' </summary>
    Public Shared Function GetSubFromAccountNumber(intAccountNumber As Integer) As Integer
        Return intAccountNumber Mod 100
    End Function
    ''' <summary>
    ''' 123456 gives 123400.
    ''' </summary>
    Public Shared Function GetParentFromSubAccountNumber(intAccountNumber As Integer) As Integer
        Return GetAccountNumberFromBase(GetBaseFromAccountNumber(intAccountNumber))
    End Function

    Public Shared Function GetFormattedAccountNumber(intAccountNumber As Integer) As String
        ' Zero returns the placeholder "0000-00" rather than "0".
        If intAccountNumber = 0 Then Return "0000-00"

        ' 123400 formats as "1234" and 123405 as "1234-05"; the "00" format pads the sub to two
        ' digits.
        If GetSubFromAccountNumber(intAccountNumber) = 0 Then
            Return CStr(GetBaseFromAccountNumber(intAccountNumber))
        Else
            Return CStr(GetBaseFromAccountNumber(intAccountNumber)) + "-" + Format$(GetSubFromAccountNumber(intAccountNumber), "00")
        End If
    End Function
    Public Shared Function ValidateNewAccountNumber(intAccountNumber As Integer, intCategory As Integer) As Boolean
        'To determine whether or not a new account number has a valid value and is not blank.
        If Not IsAccountInCategory(intAccountNumber, intCategory) Then
            utlMsg.ShowErrorMessage(1006007507, "", "") 'Account Number must be in selected Category.
            Return False
        ElseIf prvGXAccounts.GetByAccountNumber(intAccountNumber) IsNot Nothing Then
            utlMsg.ShowErrorMessage(-1942010771, "", "")  'Account Number already exists.
            Return False
        Else
            Return True
        End If
    End Function
    Private Shared Function IsAccountInCategory(intAccountNumber As Integer, intCategory As Integer) As Boolean
        'To test an account number against a account category.
        Select Case intCategory
            Case 1
                If intAccountNumber >= 100000& And intAccountNumber <= 199999& Then Return True
            Case 2
                If intAccountNumber >= 200000& And intAccountNumber <= 299999& Then Return True
            Case 3
                If intAccountNumber >= 300000& And intAccountNumber <= 399999& Then Return True
            Case 4
                If intAccountNumber >= 400000& And intAccountNumber <= 499999& Then Return True
            Case 5
                If intAccountNumber >= 500000& And intAccountNumber <= 599999& Then Return True
        End Select
        Return False
    End Function
    Public Shared Function IsAccountNumberTextHitTest(ByRef strAccountNumber As String) As Boolean
        'Use in the hit test in the GridEX dialog list to test the first character of the account number against valid account categories.
        Try
            ' Only the first character is tested, and digits 0 to 5 pass. Empty, Nothing or
            ' non-digit text raises an exception and gives False. strAccountNumber is never
            ' changed.
            If CInt(strAccountNumber.Substring(0, 1)) < 0 Or
                CInt(strAccountNumber.Substring(0, 1)) > 5 Then Return False
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Public Shared Function GetSuggestedBaseAccountNumber(intCategory As Integer, intAccountNumber As Integer) As Integer
        ' A non-zero account number gives its base (123456 gives 1234). Otherwise category n gives
        ' n*1000, the first base of that category's range. An unknown category gives 0.
        If intAccountNumber <> 0 Then
            Return intAccountNumber \ 100
        End If
        Select Case intCategory
            Case 1
                Return 1000
            Case 2
                Return 2000
            Case 3
                Return 3000
            Case 4
                Return 4000
            Case 5
                Return 5000
        End Select
        Return 0
    End Function
    Public Shared Function GetDefaultTypeForCategory(intAccountCategory As Integer) As String
        ' An integer with no matching enum case falls to Case Else and returns String.Empty.
        Return GetDefaultTypeForCategory(CType(intAccountCategory, mgrGXStatic.genmAccountCategory))
    End Function
    Public Shared Function GetDefaultTypeForCategory(intAccountCategory As mgrGXStatic.genmAccountCategory) As String
        'This function will return the account type default for an account number category.
        'The defaults are:
        '   Account Category    Default Account Type
        '           Assets           A (Asset)
        '          Liabilities       L (Liability)
        '           Equity           Q (Equity)
        '           Income           I (Income)
        '          Expenses          E (Expense)

        Select Case intAccountCategory
            Case mgrGXStatic.genmAccountCategory.Assets
                Return "A"
            Case mgrGXStatic.genmAccountCategory.Liabilities
                Return "L"
            Case mgrGXStatic.genmAccountCategory.Equity
                Return "Q"
            Case mgrGXStatic.genmAccountCategory.Income
                Return "I"
            Case mgrGXStatic.genmAccountCategory.Expense
                Return "E"
            Case Else
                Return String.Empty
        End Select
    End Function
    Public Shared Function GetDefaultColumnForAccountNumber(intAccountNumber As Integer) As String
        Return GetDefaultColumnForCategory(GetCategoryForAccountNumber(intAccountNumber))
    End Function
    Public Shared Function GetDefaultColumnForCategory(intAccountCategory As Integer) As String
        'Use this routine to determine what column a value should appear to be in based on the category, for example
        'a bank is asset type.  If a bank has a value of 100, it normally should be a debit balance.  A value of
        '-100 indicates that the account has an overdraft.
        Select Case intAccountCategory
            ' Categories 1 and 5 are debit. Every other value, including one out of range, is
            ' credit.
            Case 1, 5
                '    Assets and Expenses are debit balances
                Return "D"
            Case Else
                Return "C"
        End Select
    End Function

    Public Shared Function GetNextSubForBase(intBase As Integer) As Integer
        'This function returns the next sub account number available for a base account.
        'If all sub account numbers are in use, then it will return zero.
        Dim objAccount As clsGXAccounts
        Dim i As Integer
        Dim intNext As Integer
        Dim lst As List(Of clsGXAccounts)

        objAccount = prvGXAccounts.GetByAccountNumber(GetAccountNumberFromBase(intBase))
        If objAccount Is Nothing Then
            utlMsg.ShowErrorMessage(-1563630379, "", "")  'Base account for new sub account does not exist.
            Return 0
        End If

        ' Class H, S and T accounts cannot take a sub-account; D is handled below.
        If objAccount.ClassCode = "H" Or
           objAccount.ClassCode = "S" Or
           objAccount.ClassCode = "T" Then
            utlMsg.ShowErrorMessage(190138158, "", "")  'Only a postable account may have a sub account.
            Return 0
        ElseIf objAccount.ClassCode = "D" Then
            'The account is a detail account in which the account will have to be renumbered to
            'a sub account of it is own number.
            Return 1
        End If

        'Set lst to a list of all sub accounts
        lst = prvGXAccounts.GetListByAccountNumberBase(intBase)

        If lst.Count = 0 Then
            'There are no current sub accounts of this account number
            Return 1
        Else
            intNext = 0
            i = 0
            'Loop through the account sub account numbers until there is a gap or the end of the list is reached
            For Each objAccount In lst
                i = objAccount.AccountNumberSub
                If i - intNext > 1 Then
                    Exit For
                Else
                    intNext = i
                End If
            Next
            'There are only 99 sub accounts available, so if the next sub account is greater than 99, then return zero,
            'otherwise return the next sub account.
            If intNext >= 99 Then
                Return 0
            Else
                Return intNext + 1
            End If
        End If
    End Function

    Public Shared Function GetAccountFromText(strAccountText As String, Optional strTransType As String = "") As clsGXAccounts
        Dim intAccountNumber As Integer
        intAccountNumber = GetAccountNumberFromText(strAccountText, strTransType)
        If intAccountNumber = 0 Then
            Return Nothing
        Else
            Return prvGXAccounts.GetByAccountNumber(intAccountNumber)
        End If
    End Function
    Public Shared Function GetAccountIDFromText(strAccountText As String, Optional strTransType As String = "") As String
        Dim intAccountNumber As Integer
        Dim objAccount As clsGXAccounts
        intAccountNumber = GetAccountNumberFromText(strAccountText, strTransType)
        If intAccountNumber = 0 Then
            Return String.Empty
        Else
            objAccount = prvGXAccounts.GetByAccountNumber(intAccountNumber)
            If objAccount Is Nothing Then
                Return String.Empty
            Else
                Return objAccount.AccountID
            End If
        End If
    End Function

    ''' <summary>
    ''' Dashes are removed and anything after the first space is dropped before the length is
    ''' checked. "1234-56 Feed" becomes 123456, "12345" becomes 123405 (the fifth digit is the sub,
    ''' padded with a zero) and "1234" becomes 123400. Any other length falls through to a
    ''' description search on the untouched input.
    ''' </summary>
    Public Shared Function GetAccountNumberFromText(strAccountText As String, Optional strTransType As String = "") As Integer

        Dim i As Integer = 0
        Dim numAT As String

        numAT = strAccountText
        numAT = Replace(numAT, "-", "")
        i = InStr(numAT, " ")

        'If numAT type account contains a space between the number and the description, then remove and chars to the right.
        If i > 0 Then numAT = numAT.Substring(0, i - 1)

        Try
            If numAT.Length = 6 Then
                Return CInt(numAT.Substring(0, 6))
            ElseIf numAT.Length = 5 Then
                Return CInt(numAT.Substring(0, 4) + "0" + numAT.Substring(4, 1))
            ElseIf numAT.Length = 4 Then
                Return CInt(numAT.Substring(0, 4) + "00")
            Else
                Return GetAccountNumberFromTextByDescriptionTypeCode(strAccountText, strTransType)
            End If
        Catch
            Try       'To test the first 4 digits of a mnemonic (Try cause the text String to be the mnemonic description.
                ' This is reached when CInt fails on non-numeric text. The first four characters
                ' are tried as a base, so "1234AB" gives 123400. If that fails too, the
                ' description search decides. A result of 0 means no account was found.
                Return CInt(numAT.Substring(0, 4) + "00")
            Catch
                'There was a error getting an account number for a mnemonic, then try to find the account by description.
                Return GetAccountNumberFromTextByDescriptionTypeCode(strAccountText, strTransType)
            End Try
        End Try

    End Function
    Public Shared Function GetAccountNumberFromTextByDescriptionTypeCode(strAccountText As String, sTransType As String) As Integer
        Dim lst As List(Of clsGXAccounts)
        ' Empty text returns 0 without a lookup. With a transaction type, only accounts of that
        ' detail type's AccountType are searched. When several accounts match, the first in the
        ' list wins.
        If strAccountText = String.Empty Then
            Return 0
        End If
        If sTransType = String.Empty Then
            lst = prvGXAccounts.GetActiveListPostableByDescription(strAccountText)
        Else
            lst = prvGXAccounts.GetActiveListPostableByDescriptionTypeCode(strAccountText, mgrGXStatic.StTransactionDetailType(sTransType).AccountType)
        End If

        If lst.Count = 0 Then Return 0
        Return lst(0).AccountNumber
    End Function
    Public Shared Function GetAccountsByCategory(intCategory As Integer) As List(Of clsGXAccounts)
        Return prvGXAccounts.GetListByCategory(intCategory)
    End Function
    Public Shared Function GetQuantityLabelsAsListItems(blnIncludeBlank As Boolean) As List(Of GARDENIA.AEListItemString)
        Dim lst As New List(Of GARDENIA.AEListItemString)
        If blnIncludeBlank Then
            ' The blank item goes first so a list can show no choice.
            lst.Add(New GARDENIA.AEListItemString(String.Empty, String.Empty))
        End If
        lst.AddRange(prvGXAccounts.GetUniqueQuantityLabelsAsListItems)
        Return lst
    End Function
    Public Shared Function GetSubAccounts(obj As clsGXAccounts) As List(Of clsGXAccounts)
        Return GetSubAccounts(obj.AccountNumber, obj.ClassCode)
    End Function

    Public Shared Function GetSubAccounts(intAccountNumber As Integer, strClassCode As String) As List(Of clsGXAccounts)
        ' Only class P accounts return a list. Every other class returns Nothing rather than an
        ' empty list, and RenumberAccount relies on that check.
        If Not strClassCode = "P" Then Return Nothing
        Return prvGXAccounts.GetActiveListSubAccounts(intAccountNumber)
    End Function


    Public Shared Function InsertAccount(ByRef obj As clsGXAccounts, Optional lstSplits As List(Of clsGXEnterpriseSplits) = Nothing) As Boolean
        Try
            Using conn As clsDbTransaction = glbConnections.Connection.CreateTransaction

                ' Validation runs inside the transaction. Every early Return here and below skips
                ' Commit and the broadcast.
                If Not obj.IsValidForInsert(lstSplits) Then
                    Return False
                End If
                prvGXAccounts.Insert(obj)

                If lstSplits IsNot Nothing Then
                    For Each objSplits As clsGXEnterpriseSplits In lstSplits
                        ' Splits with a zero or negative percent are not stored.
                        If objSplits.Percent > 0 Then
                            ' obj.AccountID is read after prvGXAccounts.Insert, so each split
                            ' takes the ID the account holds after insertion.
                            objSplits.AccountID = obj.AccountID
                            If Not objSplits.IsValidForUpdate Then
                                Return False
                            Else
                                prvGXEnterpriseSplits.Insert(objSplits)
                            End If
                        End If
                    Next
                End If

                conn.Commit()
                ' Listeners are told only after a successful Commit. Any exception is logged
                ' through glbError and the function returns False.
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iAccountsChanged)

            End Using

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function
    Public Shared Function UpdateAccount(ByRef obj As clsGXAccounts, Optional lstSplits As List(Of clsGXEnterpriseSplits) = Nothing) As Boolean
        Try
            Using conn As clsDbTransaction = glbConnections.Connection.CreateTransaction

                ' The stored type is read before prvGXAccounts.Update so it still holds the old
                ' value. Leaving type A deletes the account's fair market values, and this happens
                ' before validation; Commit is only reached if every later check passes.
                If prvGXAccounts.GetByKey(obj.AccountID).TypeCode = "A" And obj.TypeCode <> "A" Then
                    prvGXAccountFairMarketValues.DeleteByAccountID(obj.AccountID)
                End If

                If Not obj.IsValidForUpdate(lstSplits) Then
                    Return False
                End If
                prvGXAccounts.Update(obj)

                If lstSplits IsNot Nothing Then
                    ' When splits are given, every existing split is replaced. An empty list
                    ' removes them all, while Nothing leaves the stored splits untouched.
                    prvGXEnterpriseSplits.DeleteByAccountID(obj.AccountID)
                    For Each objSplits As clsGXEnterpriseSplits In lstSplits
                        If objSplits.Percent > 0 Then
                            objSplits.AccountID = obj.AccountID
                            If Not objSplits.IsValidForUpdate Then
                                Return False
                            Else
                                prvGXEnterpriseSplits.Insert(objSplits)
                            End If
                        End If
                    Next
                End If

                conn.Commit()
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iAccountsChanged)

            End Using

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function
    Public Shared Function UpdateAccountList(lst As IEnumerable(Of clsGXAccounts)) As Boolean
        Try
            Using conn As clsDbTransaction = glbConnections.Connection.CreateTransaction
                ' All accounts are written in one transaction. The first invalid account stops the
                ' loop before Commit, and the broadcast is sent once for the whole list.
                For Each obj In lst
                    If Not obj.IsValidForUpdate(Nothing) Then
                        Return False
                    End If
                    prvGXAccounts.Update(obj)
                Next
                conn.Commit()
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iAccountsChanged)
            End Using
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Public Shared Function DeleteAccount(ByRef obj As clsGXAccounts, Optional lstSubs As List(Of clsGXAccounts) = Nothing) As Boolean
        Try
            Using conn As clsDbTransaction = glbConnections.Connection.CreateTransaction

                ' Sub-accounts are deleted before the account itself. Any failure stops the loop
                ' before Commit.
                If lstSubs IsNot Nothing Then
                    For Each objSub As clsGXAccounts In lstSubs
                        If Not DeleteAccountPrivate(objSub) Then
                            glbError.SetError(1887290107, "", "", "")
                            Return False
                        End If
                    Next
                End If

                If Not DeleteAccountPrivate(obj) Then
                    Return False
                End If

                conn.Commit()
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iAccountsChanged)

            End Using

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function
    Private Shared Function DeleteAccountPrivate(obj As clsGXAccounts) As Boolean

        ' Memorized transactions and old bank reconciliation entries that refer to the account are
        ' removed before the account. Each one must pass its own IsValidForDelete, or the whole
        ' delete returns False.
        For Each objMemorized In mgrGXMemorizedTransactions.GetListContainingAccount(obj.AccountID)
            If Not objMemorized.IsValidForDelete Then
                Return False
            End If
            prvGXMemorizedTransactions.Delete(objMemorized)
        Next

        For Each objOldBankRec In mgrGXBankRec.GetListOldContainingAccount(obj.AccountID)
            If Not objOldBankRec.IsValidForDelete Then
                Return False
            End If
            prvGXOldBankRecTransactions.Delete(objOldBankRec)
        Next

        If Not obj.IsValidForDelete Then
            Return False
        Else
            prvGXAccounts.Delete(obj)
            Return True
        End If

    End Function
    Public Shared Function IsAccountInMemorized(strAccountID As String) As Boolean
        'Datachek add bank, deposit received, internal transfer to memorized check.
        If prvGXMemorizedTransactions.CountByBankAccountID(strAccountID) > 0 Then Return True
        If prvGXMemorizedTransactionDetails.CountByAccountID(strAccountID) > 0 Then Return True
        Return False
    End Function

    Public Shared Function GetOpeningBalanceAccounts() As List(Of clsGXAccounts)
        'Return a list of Retained Earning accounts not containing the CGA account fo system wide option and Opening Balances
        Return prvGXAccounts.GetListOpeningBalances()
    End Function

    Public Shared Function GetCategoryForType(strTypeCode As String) As Integer
        'Return a category for a Type Code
        Select Case strTypeCode
            ' Unknown type codes reach Return False, which converts to 0 in this Integer function.
            Case "B", "V", "C", "A" : Return 1
            Case "N", "L", "R" : Return 2
            Case "Q", "D", "P" : Return 3
            Case "I", "J" : Return 4         'Revenue
            Case "E" : Return 5              'Expense
        End Select
        Return False
    End Function
    Public Shared Function AccountUsesEnterprises(obj As clsGXAccounts) As Boolean
        ' Only types I, E and J can use enterprises, and only when at least one enterprise exists
        ' and the account is postable.
        If Not obj.TypeCode = "I" And
            Not obj.TypeCode = "E" And
            Not obj.TypeCode = "J" Then Return False

        If mgrGXEnterprises.GetCountAll() = 0 Then Return False
        If Not obj.IsPostable Then Return False
        Return True
    End Function
    Public Shared Function GetRptListAssets() As List(Of clsGXAccounts)
        'Monthly Report List of Assets
        Return prvGXAccounts.GetActiveListByRange(100000, 199999)
    End Function
    Public Shared Function GetRptListLiabilities() As List(Of clsGXAccounts)
        'Monthly Report List of Liabilities
        Return prvGXAccounts.GetActiveListByRange(200000, 299999)
    End Function
    Public Shared Function GetRptAcctNoListIncome() As List(Of clsGXAccounts)
        'Monthly Report List of Income
        Dim str As List(Of String) = mgrGXAccounts.GetInventoryAdjustmentAccountIDs
        ' The inventory adjustment accounts and the capital gains account are left out of the
        ' income list.
        str.Add(mgrGXMandatoryAccountSettings.Settings.CapitalGainsAccountID)
        Return prvGXAccounts.GetActiveListByRangeExcludeAccountNumberList(400000, 499999, str)
    End Function
    Public Shared Function GetRptAcctNoListExpense() As List(Of clsGXAccounts)
        'Monthly Report List of Expenses
        Dim lst As New List(Of String)
        ' The capital loss account is left out of the expense list.
        lst.Add(mgrGXMandatoryAccountSettings.Settings.CapitalLossAccountID)
        Return prvGXAccounts.GetActiveListByRangeExcludeAccountNumberList(500000, 599999, lst)
    End Function
    Public Shared Function RenumberAccount(ByRef obj As clsGXAccounts, intNewAccountNumber As Integer) As Boolean
        'Sub routine to renumber an account.
        Dim lstSubs As List(Of clsGXAccounts) = Nothing

        Try
            Using conn As clsDbTransaction = glbConnections.Connection.CreateTransaction

                If Not obj.IsValidForRenumber(intNewAccountNumber) Then
                    Return False
                End If

                ' If the account is a parent account, then get the list of it's sub accounts
                If obj.ClassCode = "P" Then
                    lstSubs = GetSubAccounts(obj)
                End If

                ' Update the account class code or parent account when the detail account number and class code change
                If IsAccountNumberSubAccount(intNewAccountNumber) Then
                    Dim objParentAccount As clsGXAccounts = GetAccountByAccountNumber(GetParentFromSubAccountNumber(intNewAccountNumber))
                    obj.ParentAccountID = objParentAccount.AccountID
                    obj.ClassCode = "S"
                Else
                    obj.ParentAccountID = String.Empty
                    ' When the account moves to a base number, only class S changes (to D). Other
                    ' class codes are kept.
                    If obj.ClassCode = "S" Then obj.ClassCode = "D"
                End If

                obj.AccountNumber = intNewAccountNumber

                If Not obj.IsValidForUpdate(Nothing) Then
                    Return False
                End If
                prvGXAccounts.Update(obj)

                ' Update the account numbers of the sub-accounts
                If lstSubs IsNot Nothing Then
                    For Each objSub As clsGXAccounts In lstSubs
                        ' obj.AccountNumberBase is read after the new number is assigned, so each
                        ' sub keeps its two-digit sub under the new base. With the parent moving
                        ' from 123400 to 567800, sub 123405 becomes 567805.
                        objSub.AccountNumber = obj.AccountNumberBase * 100 + objSub.AccountNumberSub
                        If Not objSub.IsValidForUpdate(Nothing) Then
                            Return False
                        End If
                        prvGXAccounts.Update(objSub)
                    Next
                End If

                conn.Commit()
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iAccountsChanged)

            End Using

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

    Public Shared Function IsTextValidAccountNumber(strValue As String, ByRef intAccountNumber As Integer) As Boolean
        ' The value is trimmed and its dashes removed, then accepted only in 100000 to 599999.
        ' "1234-56" gives 123456, but "12345" fails. intAccountNumber is set only on success.
        strValue = strValue.Trim.Replace("-", "")
        Dim i As Integer
        If Not Integer.TryParse(strValue, i) Then
            Return False
        End If
        If i < 100000 Then
            Return False
        End If
        If i > 599999 Then
            Return False
        End If

        intAccountNumber = i
        Return True
    End Function

    Public Shared Function GetBudgetAccounts(intAccountCategory As mgrGXStatic.genmAccountCategory) As List(Of clsGXAccounts)
        'Base on the Category (Income/Expense) Volume 70815 get the list of Active Account for this category.
        'Volume 70905 filter the list to exclude A/R A/P and CGA/CLA
        Dim lst As List(Of clsGXAccounts) = Nothing
        Select Case intAccountCategory
            Case mgrGXStatic.genmAccountCategory.Income
                lst = GetActiveAccountsByCategory(intAccountCategory)
                ' For Income, type J and the capital gains account are dropped and equity accounts
                ' are added. The removals after AddRange apply to the combined list, keeping only
                ' equity accounts that are not type D and, for type Q, only class H.
                lst.RemoveAll(Function(X) X.TypeCode = "J")
                lst.RemoveAll(Function(X) X.AccountID = mgrGXMandatoryAccountSettings.Settings.CapitalGainsAccountID)
                'Include the Equity section to include the CVI account.
                lst.AddRange(GetActiveAccountsByCategory(3))
                lst.RemoveAll(Function(X) X.TypeCode = "D")
                lst.RemoveAll(Function(X) X.TypeCode = "Q" And X.ClassCode <> "H")
            Case mgrGXStatic.genmAccountCategory.Expense
                ' For Expense, the capital loss account is dropped and equity accounts are added.
                ' The combined list then loses type P accounts and any type Q account that is not
                ' class H. Other categories return Nothing.
                lst = GetActiveAccountsByCategory(5)
                lst.RemoveAll(Function(X) X.AccountID = mgrGXMandatoryAccountSettings.Settings.CapitalLossAccountID)
                'Include the Equity section to include the CCA account.
                lst.AddRange(GetActiveAccountsByCategory(3))
                lst.RemoveAll(Function(X) X.TypeCode = "P")
                lst.RemoveAll(Function(X) X.TypeCode = "Q" And X.ClassCode <> "H")

        End Select

        Return lst

    End Function
    Public Shared Function CheckAccountsIncomeExpenseNoEnterprises() As Boolean
        'Check if the list Income/Expense account is assign to at least on enterprises (e.g.Received and Paid Volume 85038) return is the list is empty.
        Dim lst As List(Of clsGXAccounts) = prvGXAccounts.GetAccountListByNoEnterprises()
        ' True means every account passed. Otherwise the account strings are joined by newlines,
        ' with none after the last, and passed to SetError before returning False.
        If lst.Count = 0 Then
            Return True
        End If

        Dim str As String = String.Empty
        For Each obj In lst
            str += obj.AccountString
            If lst.IndexOf(obj) < lst.Count - 1 Then str += vbNewLine
        Next

        'Use -21770839 Income/Expense accounts missing Enterprises
        glbError.SetError(-21770839, str, "", "")
        Return False

    End Function

    Public Shared Function CheckAccountsIncomeExpenseNoT1163() As Boolean
        'Check if the list Income/Expense account is assign to T1163 code (e.g.Received and Paid Volume 85038) return is the list is empty.
        Dim lst As List(Of clsGXAccounts) = prvGXAccounts.GetAccountListByNoT1163()
        ' Same rule as above: True when the list is empty, otherwise the newline-joined account
        ' strings are reported and False is returned.
        If lst.Count = 0 Then
            Return True
        End If

        Dim str As String = String.Empty
        For Each obj In lst
            str += obj.AccountString
            If lst.IndexOf(obj) < lst.Count - 1 Then str += vbNewLine
        Next

        'Use -856853976 Income/Expense accounts missing T1163 Code.
        glbError.SetError(-856853976, str, "", "")
        Return False

    End Function

    Public Shared Function CheckAccountsIncomeExpenseNoT2042() As Boolean
        'Check if the list Income/Expense account is assign to T2042 code (e.g.Received and Paid Volume 85038) return is the list is empty.
        Dim lst As List(Of clsGXAccounts) = prvGXAccounts.GetAccountListByNoT2042()
        ' Same rule as above: True when the list is empty, otherwise the newline-joined account
        ' strings are reported and False is returned.
        If lst.Count = 0 Then
            Return True
        End If

        Dim str As String = String.Empty
        For Each obj In lst
            str += obj.AccountString
            If lst.IndexOf(obj) < lst.Count - 1 Then str += vbNewLine
        Next

        'Use 568067559 Income/Expense accounts missing T2042 Code.
        glbError.SetError(568067559, str, "", "")
        Return False

    End Function

End Class
