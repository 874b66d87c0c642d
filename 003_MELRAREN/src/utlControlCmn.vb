''' <summary>
''' Maps an account search type to a call on the account selection dialog or to an account list.
''' SelectAccount opens the dialog with a filter for each type: a numeric range, a single-letter
''' code or the bank and credit card variant, along with a postable mode. It returns the chosen
''' account's ID, or an empty string when the dialog is not confirmed. GetAccountList builds a list
''' only for the bank and credit card type and fills in each account's balance. Every other listed
''' type returns Nothing, and any unlisted type also shows a message first.
''' </summary>
Friend Class utlControlCmn

    Public Shared Function SelectAccount(ByVal intAccountSearchType As mgrGXStatic.genmAccountSearchType) As String

        ' The Using block disposes the form only after the selected account has been read below.
        Using frm As New frmGXAccountSelect
        Dim result As DialogResult

        Select Case intAccountSearchType
            Case mgrGXStatic.genmAccountSearchType.IncomeExpense
                ' Types that pass a range limit the dialog to account numbers between the two
                ' bounds, here 400000 to 599999.
                result = frm.ShowDialog(400000, 599999)
            Case mgrGXStatic.genmAccountSearchType.OpeningBalanceOffSet
                result = frm.ShowDialog(0, 399999, mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.OpeningBalanceOffSetMidYear
                result = frm.ShowDialog(0, 599999, mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.Postable
                result = frm.ShowDialog(0, 999999, mgrGXStatic.genmPostable.Postable)
            Case mgrGXStatic.genmAccountSearchType.PostableInventory
                ' Types that pass a letter code filter the dialog by that code instead of a range.
                result = frm.ShowDialog("V", mgrGXStatic.genmPostable.Postable)
            Case mgrGXStatic.genmAccountSearchType.PostableLoan
                result = frm.ShowDialog("N", mgrGXStatic.genmPostable.Postable)
            Case mgrGXStatic.genmAccountSearchType.UserPostableAsset
                result = frm.ShowDialog("A", mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard
                result = frm.ShowDialogBankAndCC(mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.UserPostableCapitalAsset
                result = frm.ShowDialog("C", mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.UserPostableExpense
                result = frm.ShowDialog("E", mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.UserPostableIncome
                result = frm.ShowDialog("I", mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.UserPostableInventory
                result = frm.ShowDialog("V", mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.UserPostableInventoryAdjustment
                result = frm.ShowDialog("J", mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.UserPostableLiability
                result = frm.ShowDialog("L", mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.UserPostablePersonalAdvance
                result = frm.ShowDialog("P", mgrGXStatic.genmPostable.UserPostable)
            Case mgrGXStatic.genmAccountSearchType.UserPostablePersonalDrawing
                result = frm.ShowDialog("D", mgrGXStatic.genmPostable.UserPostable)
            Case Else
                ' No dialog is shown here, so result keeps its default of DialogResult.None and
                ' the method returns an empty string.
                MsgBox("Not coded.")
        End Select

        ' Any result other than OK, such as a cancelled dialog, yields an empty string rather than
        ' an ID.
        If result = DialogResult.OK Then
            Return frm.Account.AccountID
        Else
            Return String.Empty
        End If
        End Using
    End Function

    Public Shared Function GetAccountList(ByVal intAccountSearchType As mgrGXStatic.genmAccountSearchType) As List(Of clsGXAccounts)

        ' Starts as Nothing, so every type except bank and credit card returns Nothing.
        Dim lst As List(Of clsGXAccounts) = Nothing
        Select Case intAccountSearchType
            Case mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard
                lst = mgrGXAccounts.GetActivePostableBankAndCreditCard()
                For Each objAccount As clsGXAccounts In lst
                    ' Makes one balance lookup per account and stores it on the account objects in
                    ' the list that is returned.
                    objAccount.AccountBalance = mgrGXBalances.GetBankAccountBalance(objAccount.AccountID)
                Next
            ' These cases have no body on purpose. They end the Select without a message and
            ' return Nothing, which separates a recognised type from an unknown one.
            Case mgrGXStatic.genmAccountSearchType.IncomeExpense
            Case mgrGXStatic.genmAccountSearchType.OpeningBalanceOffSet
            Case mgrGXStatic.genmAccountSearchType.OpeningBalanceOffSetMidYear
            Case mgrGXStatic.genmAccountSearchType.Postable
            Case mgrGXStatic.genmAccountSearchType.PostableInventory
            Case mgrGXStatic.genmAccountSearchType.PostableLoan
            Case mgrGXStatic.genmAccountSearchType.UserPostableAsset
            Case mgrGXStatic.genmAccountSearchType.UserPostableCapitalAsset
            Case mgrGXStatic.genmAccountSearchType.UserPostableExpense
            Case mgrGXStatic.genmAccountSearchType.UserPostableIncome
            Case mgrGXStatic.genmAccountSearchType.UserPostableInventory
            Case mgrGXStatic.genmAccountSearchType.UserPostableInventoryAdjustment
            Case mgrGXStatic.genmAccountSearchType.UserPostableLiability
            Case mgrGXStatic.genmAccountSearchType.UserPostablePersonalAdvance
            Case mgrGXStatic.genmAccountSearchType.UserPostablePersonalDrawing
            Case Else
                ' Only types missing from the list above reach this message, and they also return
                ' Nothing.
                MsgBox("Not coded.")
        End Select

        Return lst
    End Function

End Class
