' Drives the header and detail-line editing of a transaction form, where a header type code picks
' which controls show and a detail type code decides whether a line takes a general-ledger account
' or a customer/supplier contact. Picking an account or contact on a line goes through
' DetailSetAccount or DetailSetContact, which reset the current row object mobjTd and then run
' DetailSetAccount2 to rebuild amounts, tax choices and control states in a fixed order. Contact
' lines are checked for open receivables or payables as at PaymentsAsAtDate before they are
' accepted. Capital asset, inventory and payment dialogs fill the row's sub-objects and write
' their totals back into the detail amount boxes. DetailFormatGrid lays out the detail grid and
' drops the PST column when the PST rate is zero.
Partial Class frmTransactionEdit
    Inherits frmBase

#Region "Focus Coding"
    Private Function GetLastChequeNumber() As String
        ' Asks the transaction manager for the next cheque number for this bank account and the
        ' header transaction type.
        Return mgrGXTransactions.GetNextChequeNumber(mstrAccountID, cboTransactionType.AEValue)
    End Function
    ''' <summary>
    ''' Each branch sets cheque and bank-account visibility, the contact kind and the allowed date
    ''' range. For W, D and B the bank label is set again after SetupBankAccount, so it replaces the
    ''' label that call just wrote. P and R hide the bank account and also accept dates in
    ''' historical fiscal years. Any other code changes nothing and only refreshes.
    ''' </summary>
    Private Sub SetControls(ByVal strTransType As String)
        Select Case strTransType
            Case "W"
                SetupCheques(True)
                SetupBankAccount(True)
                SetupContact(mgrGXStatic.genmContactType.Supplier)
                txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
                lblBankAccount.Text = utlMsg.GetString(1026495890, "", "", "")
            Case "D"
                SetupCheques(False)
                SetupBankAccount(True)
                SetupContact(mgrGXStatic.genmContactType.Customer)
                txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
                lblBankAccount.Text = utlMsg.GetString(1281484025, "", "", "")
            Case "B"
                SetupCheques(True)
                SetupBankAccount(True, True)
                SetupContactOff()
                txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
                lblBankAccount.Text = utlMsg.GetString(1754803751, "", "", "")
            Case "P"
                SetupCheques(False)
                SetupBankAccount(False)
                SetupContact(mgrGXStatic.genmContactType.Supplier)
                txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscalIncludeHistorical)
            Case "R"
                SetupCheques(False)
                SetupBankAccount(False)
                SetupContact(mgrGXStatic.genmContactType.Customer)
                txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscalIncludeHistorical)
                ' Only the R branch clears the name/address and memo boxes when the type is
                ' chosen.
                ctxtNameAddress.Value = String.Empty
                txtMemo.agxText = String.Empty
        End Select
        Refresh()
    End Sub
    Private Sub SetupBankAccount(ByVal blnShow As Boolean, Optional ByVal blnTransfer As Boolean = False)
        ' A transfer gets its own label text; whether the label and picker show is decided
        ' separately by blnShow.
        If blnTransfer Then
            lblBankAccount.Text = utlMsg.GetString(607610447, "", "", "")
        Else
            lblBankAccount.Text = utlMsg.GetString(1282152347, "", "", "")
        End If
        lblBankAccount.Visible = blnShow
        bizBankAccount.Visible = blnShow
    End Sub
    Private Sub SetupContactOff()
        lblContact.Visible = False
        bizContact.Visible = False
    End Sub
    Private Sub SetupContact(ByVal intContactType As mgrGXStatic.genmContactType)
        lblContact.Visible = True
        bizContact.Visible = True
        If intContactType = mgrGXStatic.genmContactType.Customer Then
            lblContact.Text = utlMsg.GetString(-2060831742, "", "", "")
        Else
            lblContact.Text = utlMsg.GetString(1344669682, "", "", "")
        End If
        ' Shows the contact picker and sets it up for the given contact kind before any selection
        ' is made.
        bizContact.AESetup(intContactType, True, True)
    End Sub
    Private mblnTransTypeLeaving As Boolean              'set while mccboTdTransType_Leave runs
    ''' <summary>
    ''' Customer and Supplier detail types both open the contact selector, and only when the account
    ''' box is still empty, so leaving a box that already holds a name does not reopen it. Every
    ''' other type goes to UpdateAccount. The flag stops a nested Leave, raised while the modal
    ''' selector or a focus change runs, from handling the event a second time.
    ''' </summary>
    Private Sub mccboTdTransType_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mccboTdTransType.Leave
        If Not mblnTransTypeLeaving Then
            mblnTransTypeLeaving = True
            Select Case mgrGXStatic.StTransactionDetailType(mccboTdTransType.AEValue).ContactType
                Case mgrGXStatic.genmContactType.Customer
                    If mtxtTdAccount.Text = String.Empty Then
                        DetailSelectContact()
                    End If
                Case mgrGXStatic.genmContactType.Supplier
                    If mtxtTdAccount.Text = String.Empty Then
                        DetailSelectContact()
                    End If
                Case Else
                    UpdateAccount()
            End Select
            mblnTransTypeLeaving = False
        End If
    End Sub
    Private Sub btnTdAccount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTdAccount.Click
        DetailSelectAccountCard()
    End Sub
    Private Sub mtxtTdAccount_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mtxtTdAccount.KeyDown
        ' F4 always opens the selector. Space opens it only when the box is blank, so a space
        ' typed inside existing text is left as normal input.
        If e.KeyValue = Keys.F4 Then
            e.Handled = True
            DetailSelectAccountCard()
        End If
        If (e.KeyValue = Keys.Space And mtxtTdAccount.Text.Trim = String.Empty) Then
            e.Handled = True
            DetailSelectAccountCard()
        End If
    End Sub
    Private Function PaymentsAsAtDate() As Date
        'this is the date from which to display all payments in the transaction detail grid.
        If mgrGXSystemSettings.Settings.ApplicationMode = mgrGXStatic.genmApplicationMode.Accountant Then
            Return mgrGXSystemSettings.Settings.DividerDate
        End If
        Return mgrGXFiscalYears.GetAbsoluteEndDate
    End Function

    Private Sub DetailSelectAccountCard()
        ' Sends a contact-type line to the contact selector and every other line to the account
        ' selector.
        If DetailIsContact() Then
            DetailSelectContact()
        Else
            DetailSelectAccount()
        End If
    End Sub
    Private Function DetailIsContact() As Boolean
        ' A detail type with no account type counts as a contact line; otherwise the function ends
        ' without a Return and gives back the Boolean default False.
        If mgrGXStatic.StTransactionDetailType(mccboTdTransType.AEValue).AccountType = String.Empty Then Return True
    End Function
    Private Sub DetailSelectAccount()
        Dim objAccounts As New frmGXAccountSelect
        ' Types B, 3, 2 and 1 also pass mstrAccountID to the selector. F opens the
        ' capital-asset-sale selector instead of filtering by account type.
        If mccboTdTransType.AEValue = "B" Or mccboTdTransType.AEValue = "3" Or mccboTdTransType.AEValue = "2" Or mccboTdTransType.AEValue = "1" Then
            objAccounts.ShowDialog(mgrGXStatic.StTransactionDetailType(mccboTdTransType.AEValue).AccountType, mgrGXStatic.genmPostable.UserPostable, mstrAccountID)
        ElseIf mccboTdTransType.AEValue = "F" Then
            objAccounts.ShowDialogCapitalAssetSale()
        Else
            objAccounts.ShowDialog(mgrGXStatic.StTransactionDetailType(mccboTdTransType.AEValue).AccountType, mgrGXStatic.genmPostable.UserPostable)
        End If
        ' On OK the account is applied and focus moves on to the description; a cancel returns
        ' focus to the account box.
        If objAccounts.DialogResult = DialogResult.OK Then
            DetailSetAccount(objAccounts.Account)
            mtxtTdDescription.Focus()
        Else
            ' Refocused once the pending focus change (the Tab or press that left the box) is over; within it the box can
            ' be left again (a press on the line leaves it twice), and such a Leave opens no second selector.
            mblnRefocusing = True
            BeginInvoke(New MethodInvoker(Sub()
                                              mblnRefocusing = False
                                              mtxtTdAccount.Focus()
                                          End Sub))
        End If
    End Sub
    Private Sub DetailSelectContact()
        ' The loop runs only once unless a picked contact fails DetailCheckForOpen; then Continue
        ' Do reopens the selector so the user can pick again, and Exit Do is reached only after an
        ' accepted pick or a cancel.
        Do
            Dim objNext As New frmContactSelect
            objNext.ShowDialog(mgrGXStatic.StTransactionDetailType(mccboTdTransType.AEValue).ContactType, PaymentsAsAtDate)
            If objNext.DialogResult = DialogResult.OK Then
                If Not DetailCheckForOpen(objNext.Contact.ContactID) Then Continue Do
                mtxtTdAccount.Text = objNext.Contact.GeneralDisplayNameARAP(mccboTdTransType.AEValue)
                DetailSetContact(objNext.Contact)
                mtxtTdDescription.Focus()
            Else
                mtxtTdAccount.Focus()
            End If
            Exit Do
        Loop
    End Sub
    Private Function DetailCheckForOpen(ByVal strContactID As String) As Boolean
        Dim lstPayments As Generic.List(Of clsGXChargesAndPayments)
        ' Reselecting the contact already on the row is accepted without querying open items
        ' again.
        If Not mobjTd.Contact Is Nothing AndAlso mobjTd.Contact.ContactID = strContactID Then Return True
        ' Type H checks open receivables and every other type checks open payables, both as at
        ' PaymentsAsAtDate. An empty list shows an error and returns False, which sends
        ' DetailSelectContact back to its selector.
        If mccboTdTransType.AEValue = "H" Then
            lstPayments = mgrGXChargesAndPayments.GetOpenReceivablesForContactIDAsAtDate(strContactID, PaymentsAsAtDate, False)
            If lstPayments.Count = 0 Then
                utlMsg.ShowErrorMessage(-1743646063, "", "")
                Return False
            End If
        Else
            lstPayments = mgrGXChargesAndPayments.GetOpenPayablesForContactIDAsAtDate(strContactID, PaymentsAsAtDate, False)
            If lstPayments.Count = 0 Then
                utlMsg.ShowErrorMessage(-1518181549, "", "")
                Return False
            End If
        End If
        Return True
    End Function
    Private Sub DetailSetCreditNote()
        Select Case mccboTdTransType.AEValue
            ' For types 4 and 5 the row is set up with no contact, so its account text comes from
            ' the detail type's own text.
            Case "4", "5"
                DetailSetContact(Nothing)
            Case Else
                'do nothing
        End Select
    End Sub
    Private Sub DetailSetContact(ByVal objContact As clsGXContacts)
        ' A new or changed contact resets the whole row first; reselecting the same contact only
        ' refreshes the displayed name and keeps the row's amounts and payments.
        If mobjTd.Contact Is Nothing OrElse mobjTd.Contact.ContactID <> objContact.ContactID Then
            DetailResetRow()
            'Store the account text in the grid
            Select Case mccboTdTransType.AEValue
                Case "4", "5"
                    mtxtTdAccount.Text = mgrGXStatic.StTransactionDetailType(mccboTdTransType.AEValue).Text
                Case Else
                    mtxtTdAccount.Text = objContact.GeneralDisplayNameARAP(cboTransactionType.AEValue)
            End Select

            'store the AR or AP account as the account in the grid 
            Select Case mccboTdTransType.AEValue
                ' H lines post to the receivables account; Y, 4 and 5 lines post to the payables
                ' account taken from the mandatory account settings.
                Case "H"
                    mobjTd.Account = mgrGXMandatoryAccountSettings.Settings.GetAccountsReceivableAccount
                Case "Y", "4", "5"
                    mobjTd.Account = mgrGXMandatoryAccountSettings.Settings.GetAccountsPayableAccount
            End Select
            mobjTd.Contact = objContact
            ' Contact lines start with GST and PST turned off, before DetailSetAccount2 builds the
            ' tax combo from these flags.
            mobjTd.GSTUsed = "N"
            mobjTd.PSTUsed = "N"
            DetailSetAccount2()
        Else
            mtxtTdAccount.Text = objContact.GeneralDisplayNameARAP(cboTransactionType.AEValue)
        End If
    End Sub
    Private Sub DetailSetAccount(ByVal objAccount As clsGXAccounts)
        ' Only a changed account resets the row. Picking the same account again just rewrites its
        ' display text, so entered amounts survive.
        If mobjTd.Account Is Nothing OrElse mobjTd.Account.AccountID <> objAccount.AccountID Then
            DetailResetRow()
            mtxtTdAccount.Text = objAccount.AccountString
            mobjTd.Account = objAccount
            mobjTd.Contact = Nothing
            mobjTd.GSTUsed = objAccount.GSTUsed
            ' The account's PST flag is copied only when the business PST rate is above zero;
            ' otherwise PSTUsed stays at the "N" that DetailResetRow set.
            If mgrGXBusinessInformation.Settings.PSTRate > 0 Then
                mobjTd.PSTUsed = objAccount.PSTUsed
            End If
            DetailSetAccount2()
        Else
            mtxtTdAccount.Text = objAccount.AccountString
        End If
    End Sub
    ''' <summary>
    ''' Rebuilds a row after its account or contact changes. Amounts and lists are cleared first.
    ''' The tax combo is loaded from the GST/PST flags the caller just set. The default amount is
    ''' filled before the totals are updated, and then the form is marked dirty so the buttons
    ''' reflect unsaved changes.
    ''' </summary>
    Private Sub DetailSetAccount2()
        DetailClearAmounts()
        DetailDeleteLists()
        DetailSetUnits()
        DetailEnable()
        DetailLoadTaxCombo()
        DetailSetDefaultAmount()
        DetailEnableDetailButton()
        DetailEnableAccountButton()
        DetailEditDetails()
        DetailUpdateTotal(True)
        mblnDirty = True
        SetButtons()
    End Sub
    Private Sub DetailClearAmounts()
        mobjTd.ItemTotal = 0
        ' Tax code goes back to "U" and the PST check is cleared, so no tax choice carries over
        ' from the previous account.
        mobjTd.TaxCode = "U"
        mobjTd.PSTChecked = False
        mctxtTdQuantity.Value = 0
        mctxtTdAmount.Value = 0
        mcboTdTax.AESelectNothing()
        mctxtTdGST.Value = 0
        mctxtTdPST.Value = 0
        mctxtTdTotal.Value = 0
        DetailUpdateTotal(True)
    End Sub
    ''' <summary>
    ''' Drops every reference the row holds (account, contact, capital asset, CCA schedule,
    ''' inventory details, payments), so data tied to the old selection cannot stay on the new one.
    ''' </summary>
    Private Sub DetailResetRow()
        mobjTd.Account = Nothing
        mobjTd.Contact = Nothing
        mobjTd.CapitalAsset = Nothing
        mobjTd.CCASchedule = Nothing
        mobjTd.InventoryDetails = Nothing
        mobjTd.Payments = Nothing
        mobjTd.GSTUsed = "N"
        mobjTd.PSTUsed = "N"
        mtxtTdAccount.Text = String.Empty
        DetailClearAmounts()
        DetailEnable()
        DetailEnableDetailButton()
        DetailEnableAccountButton()
    End Sub
    Private Sub DetailLoadTaxCombo()
        Dim blnGSTUsed As Boolean = mobjTd.GSTUsed = "Y"
        Dim blnPSTUsed As Boolean = mobjTd.PSTUsed = "Y"
        ' Builds the tax-code list from the row's GST and PST flags, so only codes fitting the
        ' taxes in use are offered.
        mcboTdTax.AESetup(mgrGXTransactions.GetTaxEvaluationCodeDataTableNew(blnGSTUsed, blnPSTUsed))
    End Sub
    Private Sub DetailSetDefaultAmount()
        ' A default is offered only on the last row and not while a memorized transaction is
        ' loading. The amount box must be enabled and still zero; DetailFixDbNull runs first,
        ' before the value goes through CDec.
        If Not mblnLoadingEditMemorized AndAlso mintCurrentRow = mlstRows.Count - 1 Then
            If mctxtTdAmount.Enabled Then
                DetailFixDbNull()
                If CDec(mctxtTdAmount.Value) = 0 Then
                    Dim strDefaultColumn As String = mgrGXStatic.StTransactionType(cboTransactionType.AEValue).DefaultColumn
                    Dim strDefaultDetailColumn As String = mgrGXStatic.StTransactionDetailType(mccboTdTransType.AEValue).DefaultColumn
                    'This way the default value for both the transaction type and
                    'the detail revert to positive if the sign is changed.
                    If strDefaultColumn = strDefaultDetailColumn Then
                        ' clsGXStaticValues may have set the default to be negative. Else, set to positive
                        If mccboTdTransType.AEValue = "5" And mdecAmountLeft < 0 Then
                            mctxtTdAmount.Value = 0
                        Else
                            mctxtTdAmount.Value = mdecAmountLeft
                        End If
                    Else
                        mctxtTdAmount.Value = -mdecAmountLeft
                    End If
                    ' Recomputes the remaining balance now that the line carries the default
                    ' amount.
                    DetailUpdateBalance()
                End If
            End If
        End If
    End Sub
    Private Sub DetailEnable()
        Dim blnQuantity As Boolean
        Dim blnAmount As Boolean
        Dim blnGst As Boolean
        Dim blnGstAmount As Boolean
        Dim blnPstAmount As Boolean
        If DetailIsContact() Then

            ' The account box is read-only on contact lines, which are filled only through the
            ' selector.
            DetailEnableControl(mtxtTdAccount, False)
        Else
            DetailEnableControl(mtxtTdAccount, True)
        End If
        ' With neither account nor contact set, every flag stays False and all amount and tax
        ' boxes are disabled.
        If mobjTd.Account IsNot Nothing Or mobjTd.Contact IsNot Nothing Then
            Dim blnCreditNote As Boolean = mccboTdTransType.AEValue = "C"
            Dim blnUsesInventoryDetail As Boolean = mobjTd.Account.UsesInventoryDetail
            If Not blnUsesInventoryDetail AndAlso mobjTd.Account IsNot Nothing Then
                Select Case mccboTdTransType.AEValue
                    ' These detail types never take a quantity; any other type does, but only for
                    ' an account line that does not use inventory detail.
                    Case "B", "N", "L", "C", "H", "F", "Y", "M", "W", "1", "2", "3"
                    Case Else
                        blnQuantity = True
                End Select
            End If
            ' Types C, H and Y, and inventory lines, get their amount from dialogs, so the amount
            ' box stays disabled for them.
            If mccboTdTransType.AEValue <> "C" And mccboTdTransType.AEValue <> "H" And mccboTdTransType.AEValue <> "Y" And Not blnUsesInventoryDetail Then
                blnAmount = True
            End If
            ' Credit-note lines (C) get no tax controls. Otherwise the tax combo opens when either
            ' GST or PST is used, and each tax amount box opens only for its own tax.
            If Not blnCreditNote Then
                If mobjTd.GSTUsed = "Y" Then
                    blnGst = True
                    blnGstAmount = True
                End If
                If mobjTd.PSTUsed = "Y" Then
                    blnGst = True
                    blnPstAmount = True
                End If
            End If
        End If

        DetailEnableControl(mctxtTdQuantity, blnQuantity)
        DetailEnableControl(mctxtTdAmount, blnAmount)
        DetailEnableControl(mcboTdTax, blnGst)
        DetailEnableControl(mctxtTdGST, blnGstAmount)
        DetailEnableControl(mctxtTdPST, blnPstAmount)
        DetailEnableAddAllLines()
    End Sub
    Private Sub DetailEnableControl(ByVal ctl As Control, ByVal bEnable As Boolean)
        ' A disabled control is taken out of the tab order and shaded grey. NumericEdit, C1Combo
        ' and TextBox become read-only, while ComboBox and AEDropDownString are disabled, and the
        ' text colour is set to black in both states.
        ctl.TabStop = bEnable
        If bEnable Then
            ctl.BackColor = Color.White
        Else
            ctl.BackColor = Color.FromArgb(235, 235, 235)
        End If
        If TypeOf ctl Is C1.Win.C1Input.C1NumericEdit Then
            CType(ctl, C1.Win.C1Input.C1NumericEdit).ReadOnly = Not bEnable
        ElseIf TypeOf ctl Is C1.Win.C1List.C1Combo Then
            CType(ctl, C1.Win.C1List.C1Combo).ReadOnly = Not bEnable
        ElseIf TypeOf ctl Is TextBox Then
            CType(ctl, TextBox).ReadOnly = Not bEnable
        ElseIf TypeOf ctl Is ComboBox Then
            CType(ctl, ComboBox).Enabled = bEnable
        ElseIf TypeOf ctl Is GARDENIA.AEDropDownString Then
            CType(ctl, GARDENIA.AEDropDownString).Enabled = bEnable
        End If
        ctl.ForeColor = Color.Black
    End Sub
    Private Sub DetailSetupCapitalAsset()
        ' Runs when the row already has a capital asset, or when ConfirmCapitalAsset101 returns
        ' True for the row's account.
        If Not mobjTd.CapitalAsset Is Nothing OrElse mgrGXTransactions.ConfirmCapitalAsset101(mobjTd.Account) Then
            Dim objAmount As DialogResult
            Using objCapitalAsset As New frmCapitalAssetEdit
                ' A new asset starts from the account, transaction date and current amount; an
                ' existing one reopens with its CCA schedule.
                If mobjTd.CapitalAsset Is Nothing Then
                    objAmount = objCapitalAsset.ShowDialog(Me, mobjTd.Account, txtTransactionDate.AEValue, CDec(mctxtTdAmount.Value))
                Else
                    'when editing, set the date to that of the tx date so the purchase date matches.
                    mobjTd.CapitalAsset.PurchaseDate = txtTransactionDate.AEValue
                    objAmount = objCapitalAsset.ShowDialog(Me, mobjTd.CapitalAsset, mobjTd.CCASchedule)
                End If
                If objAmount = DialogResult.OK Then
                    mobjTd.CapitalAsset = objCapitalAsset.CapitalAsset
                    mobjTd.CCASchedule = objCapitalAsset.CCAScheduleToInsert
                    ' Example: adjusted cost 1000, GST 50, PST 70. The amount box shows 1120 when
                    ' taxes are subtracted from the total, and 1000 otherwise. Either way the line
                    ' total and ItemTotal are 1000.
                    If mgrGXPreferences.Settings.SubtractTaxesFromTotal Then
                        mctxtTdAmount.Value = mobjTd.CapitalAsset.AdjustedCost + mobjTd.CapitalAsset.GSTPaid + mobjTd.CapitalAsset.PSTPaid
                    Else
                        mctxtTdAmount.Value = mobjTd.CapitalAsset.AdjustedCost
                    End If
                    mobjTd.ItemTotal = mobjTd.CapitalAsset.AdjustedCost
                    mctxtTdTotal.Value = mobjTd.CapitalAsset.AdjustedCost
                    mobjTd.TotalPrecise = mobjTd.CapitalAsset.AdjustedCost
                    mctxtTdGST.Value = mobjTd.CapitalAsset.GSTPaid
                    mobjTd.GSTPrecise = mobjTd.CapitalAsset.GSTPaid
                    mctxtTdPST.Value = mobjTd.CapitalAsset.PSTPaid
                    mobjTd.PSTPrecise = mobjTd.CapitalAsset.PSTPaid
                    ' Each tax flag is turned on only when the asset carries a nonzero amount of
                    ' that tax.
                    If mobjTd.CapitalAsset.GSTPaid <> 0 Then
                        mobjTd.GSTUsed = "Y"
                    Else
                        mobjTd.GSTUsed = "N"
                    End If
                    If mobjTd.CapitalAsset.PSTPaid <> 0 Then
                        mobjTd.PSTUsed = "Y"
                    Else
                        mobjTd.PSTUsed = "N"
                    End If
                    mobjTd.TaxCode = "U"
                    mobjTd.PSTChecked = False
                End If
            End Using
        End If
    End Sub
    Private Sub DetailSelectCapitalAsset()
        Dim lstExclude As New Generic.List(Of String)
        ' Gathers the assets already chosen on other rows and passes them as an exclusion list;
        ' the current row's own asset is passed separately as the preselection.
        For Each objTd As clsTd In mlstRows
            If Not objTd Is mobjTd AndAlso Not objTd.CapitalAsset Is Nothing Then lstExclude.Add(objTd.CapitalAsset.CapitalAssetID)
        Next
        Dim objCapitalAssets As New frmGXCapitalAssetSelect
        Dim objNext As DialogResult = objCapitalAssets.ShowDialogForSale(mobjTd.Account.AccountID, mobjTd.CapitalAsset, lstExclude)
        If objNext = DialogResult.OK Then
            mobjTd.CapitalAsset = objCapitalAssets.CapitalAsset
        End If
    End Sub
    Private Sub DetailSetupInventory()
        ' Opens only for an account that uses inventory detail, or for a row that already holds
        ' details.
        If mobjTd.Account IsNot Nothing AndAlso (mobjTd.Account.UsesInventoryDetail Or mobjTd.InventoryDetails IsNot Nothing) Then
            mobjTd.Account.GetInventoryAccount()
            Dim objDetails As New frmInventoryDetailTrans
            ' If the form cannot initialize, the error is shown and the row is left unchanged.
            If objDetails.InitializeForm(mobjTd.Account, mobjTd.InventoryDetails) = False Then
                glbError.ShowError()
                Exit Sub
            End If
            If objDetails.ShowDialog = DialogResult.OK Then
                mobjTd.InventoryDetails = objDetails.InventoryDetails
            End If
            ' Cancelling with no earlier details leaves quantity and amount at zero; otherwise
            ' both boxes take the detail totals.
            If mobjTd.InventoryDetails Is Nothing Then
                mctxtTdQuantity.Value = 0
                mctxtTdAmount.Value = 0
            Else
                mctxtTdQuantity.Value = mobjTd.InventoryDetails.TotalQuantity
                mctxtTdAmount.Value = mobjTd.InventoryDetails.TotalAmount
            End If
        End If
    End Sub
    Private Sub DetailPayments()
        ' Open items are loaded once per row (receivables for H, payables otherwise); later calls
        ' reuse the saved list with its earlier allocations.
        If mobjTd.Payments Is Nothing Then
            If mccboTdTransType.AEValue = "H" Then
                mobjTd.Payments = mgrGXChargesAndPayments.GetOpenReceivablesForContactIDAsAtDate(mobjTd.Contact.ContactID, PaymentsAsAtDate, False)
            Else
                mobjTd.Payments = mgrGXChargesAndPayments.GetOpenPayablesForContactIDAsAtDate(mobjTd.Contact.ContactID, PaymentsAsAtDate, False)
            End If
        End If
        Dim objNext As New frmTransactionARAP
        ' On OK the row's payments and amount are replaced by the dialog's result; a cancel keeps
        ' both as they were.
        If objNext.ShowDialog(mccboTdTransType.AEValue, mobjTd.Contact, mobjTd.Payments, CDec(mctxtTdAmount.Value)) = DialogResult.OK Then
            mobjTd.Payments = objNext.Payments
            mctxtTdAmount.Value = objNext.PaymentsTotal
        End If
    End Sub
    Private Sub DetailFormatGrid()
        ' Widths and captions both hold 11 entries, matching the column indices 0 to 10 formatted
        ' below.
        maiTdSize = New Integer() {0, 50, 196, 184, 79, 80, 35, 55, 55, 80, 66}
        masTdCaption = New String() {"", _
                                     utlMsg.GetString(1809465881, "", "", ""), _
                                     utlMsg.GetString(-981058002, "", "", ""), _
                                     utlMsg.GetString(-952657817, "", "", ""), _
                                     utlMsg.GetString(-1285742766, "", "", ""), _
                                     utlMsg.GetString(404585957, "", "", ""), _
                                     utlMsg.GetString(-1189006528, "", "", ""), _
                                     mgrGXBusinessInformation.Settings.GSTName, _
                                     mgrGXBusinessInformation.Settings.PSTName, _
                                     utlMsg.GetString(-1846687855, "", "", ""), _
                                     ""}

        ' With no PST, columns 2 and 3 grow by 30 and 25; together that is the 55 pixels of the
        ' PST column removed after formatting.
        If mdecPSTRate = 0 Then
            maiTdSize(2) = 226
            maiTdSize(3) = 209
        End If
        utlFlex.FlxFmt(cflxMain, 11, 1)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 0, masTdCaption, maiTdSize, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 1, masTdCaption, maiTdSize, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 2, masTdCaption, maiTdSize, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 3, masTdCaption, maiTdSize, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 4, masTdCaption, maiTdSize, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 5, masTdCaption, maiTdSize, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 6, masTdCaption, maiTdSize, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 7, masTdCaption, maiTdSize, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 8, masTdCaption, maiTdSize, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 9, masTdCaption, maiTdSize, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, 10, masTdCaption, maiTdSize, True)

        If mdecPSTRate = 0 Then
            ' The PST column is removed only after all 11 columns are formatted, so index 8 still
            ' points at PST here.
            cflxMain.Cols.Remove(8)
        End If

        ' Once the grid is formatted, each stored width is raised by one, so later users of
        ' maiTdSize read widths one larger than those applied here.
        For intIdx As Integer = maiTdSize.GetLowerBound(0) To maiTdSize.GetUpperBound(0)
            maiTdSize(intIdx) += 1
        Next intIdx
    End Sub

#End Region

End Class
