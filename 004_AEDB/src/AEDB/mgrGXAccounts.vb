' Provides the shared operations for accounts: lookups and filtered lists, account-number
' arithmetic, parsing of typed account text, combo-box loading, and transactional insert, update
' and delete. Most reads pass straight to prvGXAccounts, and this class adds the rules around
' them. An account number is treated as six digits: the leading digit is the category, the number
' divided by 100 is the base, and the last two digits are the sub. Each write method opens a
' transaction from glbConnections, validates each object before writing it, and commits only after
' every step passes. Exceptions go to glbError and the caller gets False.
Namespace AEDB
Friend Class mgrGXAccounts

    Public Shared Function GetCategoryForAccountNumber(ByVal intAccountNumber As Integer) As mgrGXStatic.genmAccountCategory

        ' Integer division keeps only the leading digit of a six-digit number, so 412305 \ 100000
        ' gives 4, which is then cast to the category enum.
        Return CType(intAccountNumber \ 100000, mgrGXStatic.genmAccountCategory)

    End Function
    Public Shared Function GetAccount(ByVal strAccountID As String) As clsGXAccounts

        Return prvGXAccounts.GetByKey(strAccountID)

    End Function

    Public Shared Function GetAccountByAccountNumber(ByVal intAccountNumber As Integer) As clsGXAccounts

        Return prvGXAccounts.GetByAccountNumber(intAccountNumber)

    End Function

    Public Shared Function GetAccountsWithInventoryDetail(ByVal blnActive As Nullable(Of Boolean)) As List(Of clsGXAccounts)

        Return prvGXAccounts.GetListWithCommodities(blnActive)

    End Function

    Public Shared Function GetAccountsByType(ByVal strTypeCode As String, Optional ByVal blnPostable As Boolean = False) As List(Of clsGXAccounts)

        Return prvGXAccounts.GetListByType(strTypeCode, blnPostable)

    End Function

    Public Shared Function GetAllAccounts() As List(Of clsGXAccounts)

        Return prvGXAccounts.GetListAll()

    End Function

    Public Shared Function GetAccountIDsUsedAsInventoryAdjustmentAccounts() As List(Of String)

        Return prvGXAccounts.GetAccountIDsUsedAsInventoryAdjustmentAccounts()

    End Function

    Public Shared Function GetAccountIDsUsedAsCashOnHand() As List(Of String)

        Return prvGXAccounts.GetAccountIDsUsedAsCashOnHand()

    End Function

    Public Shared Function GetAccountString(ByVal intAccountNumber As Integer) As String

        Dim obj As clsGXAccounts

        obj = prvGXAccounts.GetByAccountNumber(intAccountNumber)
        If obj Is Nothing Then
            Return String.Empty
        Else
            Return obj.AccountString
        End If

    End Function

    Public Shared Function GetAccountString(ByVal strAccountID As String) As String

        Dim obj As clsGXAccounts

        ' An empty ID returns at once without a database lookup, so callers get the same empty
        ' result as for an ID that matches no account.
        If strAccountID = String.Empty Then Return String.Empty
        obj = prvGXAccounts.GetByKey(strAccountID)
        If obj Is Nothing Then
            Return String.Empty
        Else
            Return obj.AccountString
        End If

    End Function

    Public Shared Function CountByT1163CodeIDTypeCode(ByVal strT1163CodeID As String, ByVal strTypeCode As String) As Integer

        Return prvGXAccounts.CountByT1163CodeIDTypeCode(strT1163CodeID, strTypeCode)

    End Function

    Public Shared Function GetAccountsDictionary() As Dictionary(Of String, clsGXAccounts)

        Return prvGXAccounts.GetDictionaryAll()

    End Function

    Public Shared Function GetAccountListByAccountIDs(ByVal lst As List(Of String)) As List(Of clsGXAccounts)

        ' An empty ID list returns a new empty list rather than building an "in ()" filter with
        ' nothing inside it.
        If lst.Count = 0 Then Return New List(Of clsGXAccounts)
        Return prvGXAccounts.GetList("AccountID in (" & utlData.DbStringList(lst) & ") ", "")

    End Function

    Public Shared Function GetAccountListByExpenseCategories(Optional ByVal intCategory As Integer = 0) As List(Of clsGXAccounts)

        ' Zero is the "any category" value: it returns every account with a non-blank
        ' ExpenseCategory, while any other value matches that category number exactly.
        If intCategory = 0 Then
            Return prvGXAccounts.GetList("ExpenseCategory <> '' ", "")
        Else
            Return prvGXAccounts.GetList("ExpenseCategory = " & intCategory & " ", "")
        End If

    End Function

    Public Shared Function GetQuantityLabelsList() As List(Of agxListItemString)

        Return prvGXAccounts.GetQuantityLabelsList()

    End Function

    Public Shared Function GetAccountIDsWithOpeningBalanceList() As List(Of String)

        Return prvGXAccounts.GetAccountIDsWithOpeningBalanceList()

    End Function

    Public Shared Function GetActiveAccounts(ByVal intAccountNumberMin As Integer, ByVal intAccountNumberMax As Integer) As List(Of clsGXAccounts)

        Return prvGXAccounts.GetActiveListByRange(intAccountNumberMin, intAccountNumberMax)

    End Function

    Public Shared Function GetActiveAccounts(ByVal intAccountNumberMin As Integer, ByVal intAccountNumberMax As Integer, ByVal intOption As mgrGXStatic.genmPostable) As List(Of clsGXAccounts)

        ' Postable and All take the same unfiltered path. UserPostable removes the accounts from
        ' GetActiveNonUserPostableAccounts, and any other option value returns Nothing, so callers
        ' must check for Nothing.
        Select Case intOption

            Case mgrGXStatic.genmPostable.Postable, mgrGXStatic.genmPostable.All
                Return prvGXAccounts.GetActiveListByRange(intAccountNumberMin, intAccountNumberMax)
            Case mgrGXStatic.genmPostable.UserPostable
                Return prvGXAccounts.GetActiveListByRangeExcludeAccountNumberList(intAccountNumberMin, intAccountNumberMax, GetActiveNonUserPostableAccounts)
            Case Else
                Return Nothing

        End Select

    End Function

    Public Shared Function GetActiveAccounts(ByVal intOption As mgrGXStatic.genmPostable) As List(Of clsGXAccounts)

        Select Case intOption

            Case mgrGXStatic.genmPostable.Postable, mgrGXStatic.genmPostable.All
                ' Unlike the other overloads, this branch uses GetListAll rather than an
                ' active-only provider call.
                Return prvGXAccounts.GetListAll()
            Case mgrGXStatic.genmPostable.UserPostable
                Return prvGXAccounts.GetActiveListExcludeAccountNumberList(GetActiveNonUserPostableAccounts)
            Case Else
                Return Nothing

        End Select

    End Function

    Public Shared Function GetActiveAccounts(ByVal intCategory As Integer, ByVal intOption As mgrGXStatic.genmPostable) As List(Of clsGXAccounts)

        Select Case intOption

            Case mgrGXStatic.genmPostable.Postable, mgrGXStatic.genmPostable.All
                Return prvGXAccounts.GetActiveListByCategory(intCategory)
            Case mgrGXStatic.genmPostable.UserPostable
                Return prvGXAccounts.GetActiveListByCategoryExcludeAccountNumberList(intCategory, GetActiveNonUserPostableAccounts)
            Case Else
                Return Nothing

        End Select

    End Function

    Public Shared Function GetActiveAccounts(ByVal strType As String, ByVal intOption As mgrGXStatic.genmPostable) As List(Of clsGXAccounts)

        Select Case intOption

            Case mgrGXStatic.genmPostable.Postable, mgrGXStatic.genmPostable.All
                Return prvGXAccounts.GetActiveListByTypeCode(strType)
            Case mgrGXStatic.genmPostable.UserPostable
                Return prvGXAccounts.GetActiveListByTypeCodeExcludeAccountNumberList(strType, GetActiveNonUserPostableAccounts)
            Case Else
                Return Nothing

        End Select

    End Function

    Public Shared Function GetActiveAccountsExclude(ByVal strType As String, ByVal intOption As mgrGXStatic.genmPostable, ByVal strAccountIDToExclude As String) As List(Of clsGXAccounts)


        ' The list is seeded with the caller's excluded ID, so it is left out under every option.
        ' For UserPostable the three settings IDs are appended, giving four exclusions.
        Dim lst As New List(Of String)

        lst.Add(strAccountIDToExclude)
        Select Case intOption

            Case mgrGXStatic.genmPostable.Postable, mgrGXStatic.genmPostable.All
                Return prvGXAccounts.GetActiveListByTypeCodeExcludeAccountNumberList(strType, lst)
            Case mgrGXStatic.genmPostable.UserPostable
                lst.AddRange(GetActiveNonUserPostableAccounts)
                Return prvGXAccounts.GetActiveListByTypeCodeExcludeAccountNumberList(strType, lst)
            Case Else
                Return Nothing

        End Select

    End Function

    Public Shared Function GetActiveAccountsBookValue() As List(Of clsGXAccounts)

        Return prvGXAccounts.GetActiveListBookValue()

    End Function

    Public Shared Function GetActiveAccountsCommodity(ByVal intCommodityType As mgrGXStatic.genmAgriStabilityCommodityType) As List(Of clsGXAccounts)

        Dim lst As New List(Of clsGXAccounts)

        ' Only accounts from the active inventory-detail list are considered, and they are kept in
        ' the provider's order.
        For Each obj In prvGXAccounts.GetActiveListInventoryDetail()
            If obj.AgriStabilityCommodityType = intCommodityType Then
                lst.Add(obj)
            End If
        Next
        Return lst

    End Function

    Public Shared Function GetActiveAccountsCommodity(ByVal intCommodityTypes() As mgrGXStatic.genmAgriStabilityCommodityType) As List(Of clsGXAccounts)

        Dim intCommodityType As Integer
        Dim lst As New List(Of clsGXAccounts)

        ' Each account is checked against every entry in the array with no early exit, so a type
        ' listed twice in the array adds a matching account twice.
        For Each obj In prvGXAccounts.GetActiveListInventoryDetail()
            For Each intCommodityType In intCommodityTypes
                If obj.AgriStabilityCommodityType = intCommodityType Then
                    lst.Add(obj)
                End If
            Next
        Next
        Return lst

    End Function

    ''' <summary>
    ''' Returns the account IDs, not numbers, of the receivable, payable and current earnings
    ''' accounts from mandatory settings. These are the IDs that the UserPostable option keeps out
    ''' of the lists.
    ''' </summary>
    Private Shared Function GetActiveNonUserPostableAccounts() As List(Of String)

        Dim lst As New List(Of String)

        lst.Add(mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID)
        lst.Add(mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID)
        lst.Add(mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID)
        Return lst

    End Function

    Public Shared Function GetActivePostableBankAccounts() As List(Of clsGXAccounts)

        Dim lst As List(Of clsGXAccounts)

        ' Type "B" accounts come first and type "R" accounts are appended after them, so the
        ' combined list is not re-sorted.
        lst = prvGXAccounts.GetActiveListPostableByTypeCode("B")
        lst.AddRange(prvGXAccounts.GetActiveListPostableByTypeCode("R"))
        Return lst

    End Function

    Public Shared Function GetBaseFromAccountNumber(ByVal intAccountNumber As Integer) As Integer

        ' For 412305 this returns base 4123. GetSubFromAccountNumber returns 5, and
        ' GetAccountNumberFromBase(4123) gives 412300, the account with sub 00.
        Return intAccountNumber \ 100

    End Function

    Public Shared Function GetAccountNumberFromBase(ByVal intAccountNumberBase As Integer) As Integer

        Return intAccountNumberBase * 100

    End Function

    Public Shared Function GetSubFromAccountNumber(ByVal intAccountNumber As Integer) As Integer

        Return intAccountNumber Mod 100

    End Function

    Public Shared Function GetFormattedAccountNumber(ByVal intAccountNumber As Integer) As String

        ' Zero gets a fixed placeholder. A sub of 00 shows only the base, so 412300 becomes
        ' "4123". Any other sub is padded to two digits, so 412305 becomes "4123-05".
        If intAccountNumber = 0 Then Return "0000-00"
        If GetSubFromAccountNumber(intAccountNumber) = 0 Then
            Return GetBaseFromAccountNumber(intAccountNumber)
        Else
            Return GetBaseFromAccountNumber(intAccountNumber) & "-" & Format(GetSubFromAccountNumber(intAccountNumber), "00")
        End If

    End Function

    Public Shared Function ValidateNewAccountNumber(ByVal intAccountNumber As Integer, ByVal intCategory As Integer) As Boolean

        ' The category check runs first, so a number outside the category's range reports message
        ' 8 even if it already exists. Only an in-range number goes on to the duplicate check,
        ' which reports message 6.
        If Not IsAccountInCategory(intAccountNumber, intCategory) Then
            utlMsg.ShowErrorMessage(8)
            Return False
        ElseIf prvGXAccounts.GetByAccountNumber(intAccountNumber) IsNot Nothing Then
            utlMsg.ShowErrorMessage(6)
            Return False
        End If
        Return True

    End Function

    Private Shared Function IsAccountInCategory(ByVal intAccountNumber As Integer, ByVal intCategory As Integer) As Boolean

        ' Category n accepts the numbers n00000 through n99999. Any category outside 1 to 5 falls
        ' through to False.
        Select Case intCategory

            Case 1
                If intAccountNumber >= 100000 And intAccountNumber <= 199999 Then Return True
            Case 2
                If intAccountNumber >= 200000 And intAccountNumber <= 299999 Then Return True
            Case 3
                If intAccountNumber >= 300000 And intAccountNumber <= 399999 Then Return True
            Case 4
                If intAccountNumber >= 400000 And intAccountNumber <= 499999 Then Return True
            Case 5
                If intAccountNumber >= 500000 And intAccountNumber <= 599999 Then Return True
        End Select
        Return False

    End Function

    Public Shared Function IsAccountNumberTextHitTest(ByRef strAccountNumber As String) As Boolean


        IsAccountNumberTextHitTest = False

        Try

            ' Only the first character is tested: a leading digit from 0 to 5 passes. An empty
            ' string makes Substring throw, and a non-digit makes CInt throw, so both land in the
            ' Catch and give False.
            If CInt(strAccountNumber.Substring(0, 1)) < 0 Or CInt(strAccountNumber.Substring(0, 1)) > 5 Then
                IsAccountNumberTextHitTest = False
            Else
                IsAccountNumberTextHitTest = True
            End If

        Catch ex As Exception

            IsAccountNumberTextHitTest = False

        End Try

    End Function

    Public Shared Function GetSuggestedBaseAccountNumber(ByVal intCategory As Integer, ByVal intAccountNumber As Integer) As Integer

        ' An existing number suggests its own base, so 412305 gives 4123. For a new account the
        ' suggestion is category times 1000. A category outside 1 to 5 matches no Case, and the
        ' function then returns the Integer default of 0.
        If intAccountNumber <> 0 Then
            Return intAccountNumber \ 100
        Else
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
        End If

    End Function

    Public Shared Function GetDefaultTypeForCategory(ByVal intAccountCategory As Integer) As String

        GetDefaultTypeForCategory = GetDefaultTypeForCategory(CType(intAccountCategory, mgrGXStatic.genmAccountCategory))

    End Function

    Public Shared Function GetDefaultTypeForCategory(ByVal intAccountCategory As mgrGXStatic.genmAccountCategory) As String

        ' These letters match GetCategoryForType in reverse: "A" maps to 1, "L" to 2, "Q" to 3,
        ' "I" to 4 and "E" to 5. An unrecognised category gives an empty string.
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

    Public Shared Function GetDefaultColumnForAccountNumber(ByVal intAccountNumber As Integer) As String

        ' The category comes from the leading digit, so 512300 gives category 5 and column "D",
        ' while 212300 gives category 2 and column "C".
        Return GetDefaultColumnForCategory(GetCategoryForAccountNumber(intAccountNumber))

    End Function

    Public Shared Function GetDefaultColumnForCategory(ByVal intAccountCategory As Integer) As String

        Select Case intAccountCategory
            Case 1, 5   'assets, expenses
                Return "D"
            Case Else
                Return "C"
        End Select

    End Function

    Public Shared Function GetNextSubForBase(ByVal intBase As Integer) As Integer

        Dim i As Integer
        Dim obj As clsGXAccounts
        Dim lst As List(Of clsGXAccounts)

        ' The base account with sub 00 must already exist. If it is missing, message 7 is shown
        ' and 0 is returned, and 0 always means no sub could be assigned.
        obj = prvGXAccounts.GetByAccountNumber(GetAccountNumberFromBase(intBase))
        If obj Is Nothing Then
            utlMsg.ShowErrorMessage(7)
            Return 0
        End If

        ' Header, subtotal and total accounts cannot have subs, so they report message 46. A dummy
        ' base always gets sub 1 without looking at existing subs.
        If obj.ClassCode = "H" Or obj.ClassCode = "S" Or obj.ClassCode = "T" Then  ' header, subtotal, total
            utlMsg.ShowErrorMessage(46)
            Return 0
        ElseIf obj.ClassCode = "D" Then     ' dummy
            Return 1
        End If
        lst = prvGXAccounts.GetListByAccountNumberBase(intBase)
        If lst.Count = 0 Then Return 1

        Dim intLastSub As Integer = 0

        i = 0
        ' The loop finds the first gap and relies on the list arriving in ascending sub order.
        ' With subs 0, 1, 2 and 4, it stops at 4 because 4 - 2 > 1, and 3 is returned. With subs
        ' 0, 1 and 2 there is no gap, so 3 is also returned.
        For Each objAccount In lst
            i = objAccount.AccountNumberSub
            If i - intLastSub > 1 Then Exit For
            intLastSub = i
        Next

        ' When the highest contiguous sub is already 99 there is no room left, so 0 is returned.
        If intLastSub < 99 Then Return intLastSub + 1

        Return 0

    End Function

    Public Shared Function GetAccountFromText(ByVal strAccountText As String, Optional ByVal strTransType As String = "") As clsGXAccounts

        Dim j As Integer

        j = GetAccountNumberFromText(strAccountText, strTransType)
        ' GetAccountNumberFromText uses 0 for "no match", so no lookup is attempted in that case.
        If j = 0 Then Return Nothing
        Return prvGXAccounts.GetByAccountNumber(j)

    End Function

    Public Shared Function GetAccountIDFromText(ByVal strAccountText As String, Optional ByVal strTransType As String = "") As String

        Dim j As Integer
        Dim obj As clsGXAccounts

        j = GetAccountNumberFromText(strAccountText, strTransType)
        If j = 0 Then Return String.Empty
        obj = prvGXAccounts.GetByAccountNumber(j)
        If obj Is Nothing Then
            Return String.Empty
        Else
            Return obj.AccountID
        End If

    End Function

    Public Shared Function GetAccountNumberFromText(ByVal strAccountText As String, Optional ByVal strTransType As String = "") As Integer

        Dim i As Integer
        Dim intAccountNumber As Integer
        Dim strText As String

        strText = strAccountText
        ' Dashes are removed and everything from the first space onward is dropped. This lets
        ' display strings such as "4123-05 Fuel" reduce to "412305". The description search below
        ' still receives the original text.
        strText = Replace(strText, "-", "")
        i = InStr(strText, " ")
        If i > 0 Then strText = strText.Substring(0, i - 1)

        Try

            ' Six digits are used as they are. Five digits put a zero before the last digit, so
            ' "41235" becomes 412305. Four digits are a base with sub 00, so "4123" becomes
            ' 412300. Any other length is treated as a description.
            If strText.Length = 6 Then
                intAccountNumber = CInt(strText.Substring(0, 6))
            ElseIf strText.Length = 5 Then
                intAccountNumber = CInt((strText.Substring(0, 4) & "0" & strText.Substring(4, 1)))
            ElseIf strText.Length = 4 Then
                intAccountNumber = CInt((strText.Substring(0, 4) & "00"))
            Else
                intAccountNumber = GetAccountNumberFromTextByDescriptionTypeCode(strAccountText, strTransType)
            End If

        Catch

            Try

                ' If the numeric conversion failed, the first four characters are retried as a
                ' base. For example, "4123x" gives 412300. Text shorter than four characters, or a
                ' non-numeric start such as "Fuel", fails again and falls back to the description
                ' search.
                intAccountNumber = CInt((strText.Substring(0, 4) & "00"))

            Catch

                intAccountNumber = GetAccountNumberFromTextByDescriptionTypeCode(strAccountText, strTransType)

            End Try

        End Try
        Return intAccountNumber

    End Function

    Public Shared Function GetAccountNumberFromTextByDescriptionTypeCode(ByVal strAccountText As String, ByVal sTransType As String) As Integer

        Dim lst As List(Of clsGXAccounts)

        If strAccountText = String.Empty Then Return 0
        ' With no transaction type, any active postable account whose description matches is
        ' eligible. Otherwise the search is limited to the account type registered for that
        ' transaction detail type.
        If sTransType = String.Empty Then
            lst = prvGXAccounts.GetActiveListPostableByDescription(strAccountText)
        Else
            lst = prvGXAccounts.GetActiveListPostableByDescriptionTypeCode(strAccountText, mgrGXStatic.StTransactionDetailType(sTransType).AccountType)
        End If
        If lst.Count = 0 Then Return 0
        ' When several accounts match, the first one in the provider's order wins. No match
        ' returns 0.
        Return lst(0).AccountNumber

    End Function

    Public Shared Function GetTypeForAccountNumber(ByVal intAccountNumber As Integer) As String

        Dim obj As clsGXAccounts

        obj = prvGXAccounts.GetByAccountNumber(intAccountNumber)
        If obj Is Nothing Then
            Return String.Empty
        Else
            Return obj.TypeCode
        End If

    End Function

    Public Shared Function GetAccountsByCategory(ByVal intCategory As Integer) As List(Of clsGXAccounts)

        Return prvGXAccounts.GetListByCategory(intCategory)

    End Function

    Public Shared Sub LoadComboBankAccounts(ByVal ctl As ComboBox)

        ' ValueMember and DisplayMember are set before DataSource, so the binding picks up these
        ' members as soon as the list is attached.
        ctl.ValueMember = clsGXAccounts.menmFields.AccountID.ToString
        ctl.DisplayMember = "AccountDropDownString"
        ctl.DataSource = GetActivePostableBankAccounts()

    End Sub

    Public Shared Sub LoadComboQuantityLabels(ByVal cbo As ComboBox)

        cbo.DataSource = prvGXAccounts.GetUniqueQuantityLabelsAsListItems()
        cbo.ValueMember = "ID"
        cbo.DisplayMember = "Text"

    End Sub

    Public Shared Sub LoadComboQuantityLabelsSimple(ByRef cbo As ComboBox)

        ' Labels are trimmed, and blank ones are skipped. Items are appended without clearing the
        ' combo first, so calling this again adds the labels a second time.
        For Each obj In prvGXAccounts.GetUniqueQuantityLabelsAsListItems()
            If Not obj.Text.Trim = String.Empty Then
                cbo.Items.Add(obj.Text.Trim)
            End If
        Next

    End Sub

    Public Shared Function GetSubAccounts(ByVal obj As clsGXAccounts) As List(Of clsGXAccounts)

        Return GetSubAccounts(obj.AccountNumber, obj.ClassCode)

    End Function

    Public Shared Function GetSubAccounts(ByVal intAccountNumber As Integer, ByVal strClassCode As String) As List(Of clsGXAccounts)

        ' Only class "P" accounts have sub-accounts. Every other class returns Nothing rather than
        ' an empty list.
        If strClassCode <> "P" Then
            Return Nothing
        Else
            Return prvGXAccounts.GetActiveListSubAccounts(intAccountNumber)
        End If

    End Function

    Public Shared Function InsertAccount(ByRef obj As clsGXAccounts, Optional ByVal lstSplits As List(Of clsGXEnterpriseSplits) = Nothing) As Boolean

        Dim tr As clsDbTransaction

        Try

            tr = glbConnections.Connection.CreateTransaction
            Using tr

                ' A failed validation returns from inside the Using block before Commit, so
                ' nothing written in this transaction is committed.
                If Not obj.IsValidForInsert(lstSplits) Then Return False
                prvGXAccounts.Insert(obj)
                ' Each split is stamped with obj.AccountID after the account row has been
                ' inserted. Splits at 0 percent or below are skipped, and one invalid split
                ' abandons the whole insert, including the account.
                If Not lstSplits Is Nothing Then
                    For Each objSplit In lstSplits
                        If objSplit.Percent > 0 Then
                            objSplit.AccountID = obj.AccountID
                            If Not objSplit.IsValidForUpdate Then Return False
                            prvGXEnterpriseSplits.Insert(objSplit)
                        End If
                    Next
                End If

                tr.Commit()

            End Using

        Catch ex As Exception

            glbError.SetError(ex)
            Return False

        End Try
        Return True

    End Function

    Public Shared Function UpdateAccount(ByRef obj As clsGXAccounts, Optional ByVal lstSplits As List(Of clsGXEnterpriseSplits) = Nothing) As Boolean

        Dim tr As clsDbTransaction

        Try

            tr = glbConnections.Connection.CreateTransaction
            Using tr

                If Not obj.IsValidForUpdate(lstSplits) Then Return False
                prvGXAccounts.Update(obj)

                ' When a split list is passed, even an empty one, all existing splits for the
                ' account are deleted and replaced by the positive-percent entries. Passing
                ' Nothing leaves the stored splits untouched.
                If Not lstSplits Is Nothing Then
                    prvGXEnterpriseSplits.DeleteByAccountID(obj.AccountID)
                    For Each objSplit In lstSplits
                        If objSplit.Percent > 0 Then
                            objSplit.AccountID = obj.AccountID
                            If Not objSplit.IsValidForUpdate Then Return False
                            prvGXEnterpriseSplits.Insert(objSplit)
                        End If
                    Next
                End If

                tr.Commit()

            End Using

        Catch ex As Exception

            glbError.SetError(ex)
            Return False

        End Try
        Return True

    End Function

    Public Shared Function UpdateAccountList(ByVal lst As IEnumerable(Of clsGXAccounts)) As Boolean

        Dim tr As clsDbTransaction

        Try

            tr = glbConnections.Connection.CreateTransaction
            Using tr

                ' All accounts are written in one transaction. The first account that fails
                ' validation stops the loop before Commit, so none of the updates are kept.
                For Each obj In lst
                    If Not obj.IsValidForUpdate(Nothing) Then Return False
                    prvGXAccounts.Update(obj)
                Next

                tr.Commit()

            End Using

        Catch ex As Exception

            glbError.SetError(ex)
            Return False

        End Try
        Return True

    End Function

    Public Shared Function DeleteAccount(ByRef obj As clsGXAccounts) As Boolean

        Dim tr As clsDbTransaction

        Try

            tr = glbConnections.Connection.CreateTransaction
            Using tr

                ' Stored transactions that refer to the account are removed first: memorized
                ' transactions, then old bank reconciliation transactions, and finally the account
                ' itself. Any item that fails its delete check stops everything before Commit.
                For Each objTran In mgrGXMemorizedTransactions.GetListContainingAccount(obj.AccountID)
                    If Not objTran.IsValidForDelete Then Return False
                    prvGXMemorizedTransactions.Delete(objTran)
                Next

                For Each objTran In mgrGXBankRec.GetListOldContainingAccount(obj.AccountID)
                    If Not objTran.IsValidForDelete Then Return False
                    prvGXOldBankRecTransactions.Delete(objTran)
                Next

                If Not obj.IsValidForDelete Then Return False
                prvGXAccounts.Delete(obj)
                tr.Commit()

            End Using

        Catch ex As Exception

            glbError.SetError(ex)
            Return False

        End Try
        Return True

    End Function

    Public Shared Function IsAccountInMemorized(ByVal strAccountID As String) As Boolean

        ' An account counts as memorized if it is the bank account of a memorized transaction or
        ' appears on any memorized detail line.
        If prvGXMemorizedTransactions.CountByBankAccountID(strAccountID) > 0 Then Return True
        If prvGXMemorizedTransactionDetails.CountByAccountID(strAccountID) > 0 Then Return True
        Return False

    End Function

    Public Shared Function GetOpeningBalanceAccounts() As List(Of clsGXAccounts)

        Return prvGXAccounts.GetListOpeningBalances()

    End Function

    Public Shared Function GetCategoryForType(ByVal strTypeCode As String) As Integer

        ' An unlisted type code matches no Case, and the function then returns the Integer default
        ' of 0.
        Select Case strTypeCode

            Case "B", "V", "C", "A"
                Return 1
            Case "N", "L", "R"
                Return 2
            Case "Q", "D", "P"
                Return 3
            Case "I", "J"
                Return 4
            Case "E"
                Return 5

        End Select

    End Function

    Public Shared Function AccountUsesEnterprises(ByVal obj As clsGXAccounts) As Boolean

        ' Enterprise splits apply only to postable accounts of type I, E or J, and only when at
        ' least one enterprise exists.
        If obj.TypeCode <> "I" And obj.TypeCode <> "E" And obj.TypeCode <> "J" Then Return False
        If mgrGXEnterprises.GetCountAll() = 0 Then Return False
        If Not obj.IsPostable Then Return False
        Return True

    End Function

    '-----------------------------------------------------------
    ' rpt accounts lists
    '-----------------------------------------------------------
    Public Shared Function GetRptListAssets() As List(Of clsGXAccounts)

        Return prvGXAccounts.GetActiveListByRange(100000, 199999)

    End Function

    Public Shared Function GetRptListLiabilities() As List(Of clsGXAccounts)

        Return prvGXAccounts.GetActiveListByRange(200000, 299999)

    End Function

    Public Shared Function GetRptAcctNoListIncome() As List(Of clsGXAccounts)

        Dim lstExclude As List(Of String)

        ' The returned list of inventory adjustment IDs is extended in place with the capital
        ' gains account. Those accounts are then dropped from the income range 400000 to 499999.
        lstExclude = GetAccountIDsUsedAsInventoryAdjustmentAccounts()
        lstExclude.Add(mgrGXMandatoryAccountSettings.Settings.CapitalGainsAccountID)
        Return prvGXAccounts.GetActiveListByRangeExcludeAccountNumberList(400000, 499999, lstExclude)

    End Function

    Public Shared Function GetRptAcctNoListExpense() As List(Of clsGXAccounts)

        Dim lstExclude As New List(Of String)

        ' Only the capital loss account is excluded from the expense range 500000 to 599999.
        lstExclude.Add(mgrGXMandatoryAccountSettings.Settings.CapitalLossAccountID)
        Return prvGXAccounts.GetActiveListByRangeExcludeAccountNumberList(500000, 599999, lstExclude)

    End Function

End Class
End Namespace
