' Loads transactions into the editor and reacts to changes in its header and detail fields.
' Loaders such as EditLoad, FMProImportLoad, AnalystAppImportLoad and LoadMemorized go through
' LoadHeader and LoadDetails. Edits to the detail line go through DetailUpdateTotal, which
' computes tax and line totals and then calls DetailUpdateBalance to compare the signed sum of all
' rows with the header amount. Shared form flags such as mblnLoadingEditMemorized,
' mblnLoadingCombos and mblnDocSetup stop handlers from reacting while values are being set by
' code. Static locals keep individual handlers from running again while they are already running.
Imports NorvoZo
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports System.ComponentModel
Imports System.Drawing
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Class frmTransactionEdit
    Inherits frmBase

    ''' <summary>
    ''' Fills the current line's account from the contact's default, but only when there is one row,
    ''' no memorized transaction is in use, the line has no account yet and the header amount is
    ''' nonzero. The header type picks the income or expense default; for example, a Deposit uses
    ''' DefaultIncomeAccountID and a Withdrawal uses DefaultExpenseAccountID.
    ''' </summary>
    Private Sub UpdateAccount()
        ' With no contact chosen there is no default account to look up.
        If bizContact.AEValue = String.Empty Then
            Exit Sub
        End If
        ' VB's And does not short-circuit, so every operand is evaluated: mobjTd and
        ' ctxtAmount.Value must be readable even when there are several rows.
        If mlstRows.Count = 1 And Not mblnUsingMemorized And mobjTd.Account Is Nothing And ctxtAmount.Value <> 0 Then
            ' no account so far; see if the contact has a default account
            Dim objContact As clsGXContacts
            objContact = bizContact.AEGetContact
            If objContact IsNot Nothing Then
                Select Case cboTransactionType.AEValue
                    Case mgrGXStatic.genmTransactionType.Withdrawal
                        If objContact.DefaultExpenseAccountID.Length > 0 Then
                            DetailSetAccount(objContact.GetDefaultExpenseAccount)
                        End If
                    Case mgrGXStatic.genmTransactionType.Deposit
                        If objContact.DefaultIncomeAccountID.Length > 0 Then
                            DetailSetAccount(objContact.GetDefaultIncomeAccount)
                        End If
                    Case mgrGXStatic.genmTransactionType.ReceivableCharge
                        If objContact.DefaultIncomeAccountID.Length > 0 Then
                            DetailSetAccount(objContact.GetDefaultIncomeAccount)
                        End If
                    Case mgrGXStatic.genmTransactionType.PayableCharge
                        If objContact.DefaultExpenseAccountID.Length > 0 Then
                            DetailSetAccount(objContact.GetDefaultExpenseAccount)
                        End If
                    ' These two cases compare the header type against detail-type constants;
                    ' CreditCard takes the expense default, while CreditCardPayment leaves the
                    ' account alone.
                    Case mgrGXStatic.genmTransactionDetailType.CreditCard
                        If objContact.DefaultExpenseAccountID.Length > 0 Then
                            DetailSetAccount(objContact.GetDefaultExpenseAccount)
                        End If
                    Case mgrGXStatic.genmTransactionDetailType.CreditCardPayment
                        ' do nothing
                    Case Else
                        ' Any type not listed above falls back to the contact's expense default.
                        If objContact.DefaultExpenseAccountID.Length > 0 Then
                            DetailSetAccount(objContact.GetDefaultExpenseAccount)
                        End If
                End Select
            End If
        End If
    End Sub

    Private Sub LaunchEdit()
        ' The cast requires the MDI parent to be frmMainMenu; any other parent makes CType throw.
        CType(Me.MdiParent, frmMainMenu).LaunchTransactionEdit()
        txtTransactionDate.Focus()
    End Sub

    Private Sub ctxtAmount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxtAmount.ValueChanged
        DetailUpdateBalance()
    End Sub

    ''' <summary>
    ''' Reacts only to changes made by the user: it is skipped while combos load, when the type is
    ''' cleared, or while DocSetup is already running.
    ''' </summary>
    Private Sub cboDocType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTransactionType.AEModified
        If Not mblnLoadingCombos Then
            If cboTransactionType.AEValue <> String.Empty Then
                ' There is a bug in XtraEditors.ImageComboBoxEdit control where SelectedValueChanged event is triggered
                ' repeatedly after DataSource is changed and refreshed bound control, therefore, the workaround
                ' is to wrap the code within Invoke method. This issue should be fixed by DX after version 15.2.3.
                ' https://www.devexpress.com/Support/Center/Question/Details/Q535727/imagecomboboxedit-the-selectedindexchanged-event-is-triggered-repeated
                If Not mblnDocSetup Then
                    ' Posting the call means cboTransactionTypeAEModified runs after this handler
                    ' returns, on the UI thread, instead of inside the current event chain.
                    BeginInvoke(New MethodInvoker(AddressOf Me.cboTransactionTypeAEModified))
                End If
            End If
        End If
    End Sub

    Private Sub cboTransactionTypeAEModified()
        ' Screen redraw is suspended around DocSetup, so the layout rebuild for the new type is
        ' shown all at once.
        utlCmn.RefreshOff(Me)
        DocSetup(False, "", True)
        utlCmn.RefreshOn(Me)
    End Sub

    Private Sub bizContact_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles bizContact.AEModified
        SetCard(True, bizContact.AEGetContact)
    End Sub

    Private Sub bizContact_AEItemRemoved(ByVal sender As Object, ByVal e As System.EventArgs) Handles bizContact.AEItemRemoved
        ' Removing the contact clears the card by passing Nothing instead of a contact.
        SetCard(True, Nothing)
    End Sub

    Private Sub chkPrint_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkPrint.CheckedChanged
        ' Print toggles the address field, the memo and the address button together; the Gainsboro
        ' background marks the disabled state, so both branches must be kept mirrored.
        If chkPrint.Checked Then
            ctxtNameAddress.Enabled = True
            ctxtNameAddress.BackColor = Color.White
            txtMemo.agxEnabled = True
            txtMemo.BackColor = Color.White
            btnNameAddressSelect.Enabled = True
        Else
            ctxtNameAddress.Enabled = False
            ctxtNameAddress.BackColor = Color.Gainsboro
            txtMemo.agxEnabled = False
            txtMemo.BackColor = Color.Gainsboro
            btnNameAddressSelect.Enabled = False
        End If
    End Sub

    Private Sub LoadBankAccountsCombo()
        ' Limits the combo to bank and credit card accounts the user can post to before a value is
        ' chosen.
        bizBankAccount.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)
        RefreshBankAccountsCombo()
    End Sub

    Private Sub RefreshBankAccountsCombo()
        ' Selection order is the form's remembered account ID, then the chequing account from
        ' preferences, then the first entry in the list. Any exception is swallowed, so
        ' SetBankAccount still runs with whatever the combo holds.
        Try
            If mstrAccountID <> String.Empty Then
                bizBankAccount.AEValue = mstrAccountID
            Else
                bizBankAccount.AEValue = mgrGXPreferences.Settings.ChequingAccountID
            End If
            If bizBankAccount.AEValue = String.Empty Then
                bizBankAccount.AESelectFirst()
            End If
        Catch
        End Try
        SetBankAccount()
    End Sub

    Private Sub bizBankAccount_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles bizBankAccount.AEModified
        SetBankAccount()
    End Sub

    Private Sub SetBankAccount()
        ' Copies the combo's ID and display text into form state before SetReference runs, so the
        ' reference is computed for the newly chosen account.
        mstrAccountID = bizBankAccount.AEValue
        mstrStartingBankAcct = bizBankAccount.Text
        SetReference()
    End Sub

    Private Sub mctxtTdQuantity_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mctxtTdQuantity.GotFocus
        'added so that information about what the field is measuring is displayed
        lblTdUnits.Visible = True
        ' BringToFront keeps the units label from being hidden behind overlapping controls while
        ' the quantity field has focus.
        lblTdUnits.BringToFront()
    End Sub

    Private Sub mctxtTdQuantity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles mctxtTdQuantity.LostFocus
        'hides the message
        lblTdUnits.Visible = False
    End Sub

    Private Sub DetailEditDetailsClick()
        ' After the details are edited, totals and balance are recomputed and focus returns to the
        ' description. Only edit mode marks mobjEditDirty here.
        DetailEditDetails()
        DetailUpdateTotal(True)
        mtxtTdDescription.Focus()
        If mblnEditMode Then mobjEditDirty.IsDirty = True
    End Sub

    Private Sub DetailDeleteDetailsClick()
        ' Any answer other than No, such as Yes or Cancel, goes ahead with the delete. The balance
        ' is recomputed after the row is removed so the label reflects the remaining rows.
        If utlMsg.ShowConfirmation(1448661006, "", "", "") <> Windows.Forms.DialogResult.No Then
            DetailDeleteLists()
            DetailDeleteCurrentRow()
            DetailUpdateBalance()
            If mblnEditMode Then mobjEditDirty.IsDirty = True
        End If
    End Sub

    Private Sub DetailDeleteLists()
    End Sub

    Private Sub mccboTdTransType_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles mccboTdTransType.AEModified
        ' The Static flag keeps its value between calls on this form, so an AEModified raised
        ' while DetailResetRow or DetailSetCreditNote is running returns at once instead of
        ' resetting the row again.
        Static blnInProcess As Boolean = False
        If blnInProcess Then
            Exit Sub
        Else
            blnInProcess = True
            Try
                ' Exit Sub inside Try still runs the Finally block, so the guard is cleared even
                ' when the handler returns early during loading.
                If mblnLoadingEditMemorized Then Exit Sub
                DetailResetRow()
                DetailSetCreditNote()
            Catch ex As Exception
                Throw (ex)
            Finally
                blnInProcess = False
            End Try
        End If
    End Sub

    Private Sub mtxtTdAccount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mtxtTdAccount.Leave
        ' No lookup is done while the form is closing or focus is being moved back by code, so no
        ' account dialog appears at those times.
        If mblnClosing Or mblnRefocusing Then Exit Sub

        Dim strTextAccount As String = Trim(mtxtTdAccount.Text)
        ' An empty field with no account is left alone. An empty field that already has an account
        ' gets that account's text back instead of clearing it.
        If Not (strTextAccount = String.Empty And mobjTd.Account Is Nothing) Then
            If strTextAccount = String.Empty And mobjTd.Account IsNot Nothing Then
                ' can happen when another account is selected in F7
                mtxtTdAccount.Text = mobjTd.Account.AccountString
            Else
                If Not mtxtTdAccount.ReadOnly Then
                    ' The typed text is resolved against the line's transaction type, so the same
                    ' text can find different accounts for different types.
                    Dim strAccountID As String = mgrGXAccounts.GetAccountIDFromText(strTextAccount, mccboTdTransType.AEValue)
                    If strAccountID = String.Empty Then
                        ' not found; bring up list
                        DetailSelectAccount()
                    Else
                        ' The checks run in order. An inactive account opens the picker with no
                        ' message; a type mismatch or an account that cannot be posted to shows an
                        ' error and then opens the picker; only an account that passes all three
                        ' is set.
                        Dim obj As clsGXAccounts = mgrGXAccounts.GetAccount(strAccountID)
                        If Not obj.IsActive Then
                            DetailSelectAccount()
                        ElseIf obj.TypeCode <> mgrGXTransactions.GetTransactionDetailAccountType(mccboTdTransType.AEValue) Then
                            utlMsg.ShowErrorMessage(-292222532, "", "")
                            DetailSelectAccount()
                        ElseIf Not obj.IsUserPostable Then
                            utlMsg.ShowErrorMessage(-693340518, "", "")
                            DetailSelectAccount()
                        Else
                            DetailSetAccount(obj)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub DetailEditDetails()
        If Not mblnLoadingEditMemorized Then
            ' Each type code gets its own setup step; after that, inventory setup and the
            ' add-all-lines button state run for every type. All of it is skipped while a
            ' transaction is being loaded.
            Select Case mccboTdTransType.AEValue
                Case "C"
                    DetailSetupCapitalAsset()
                Case "F"
                    DetailSelectCapitalAsset()
                Case "H", "Y"
                    DetailPayments()
            End Select
            DetailSetupInventory()
            DetailEnableAddAllLines()
        End If
    End Sub

    Private Sub DetailFixDbNull()
        ' Replaces database nulls with zero, because the CDec calls in DetailUpdateTotal throw on
        ' DBNull.
        If mctxtTdQuantity.ValueIsDbNull Then mctxtTdQuantity.Value = 0
        If mctxtTdAmount.ValueIsDbNull Then mctxtTdAmount.Value = 0
        If mctxtTdGST.ValueIsDbNull Then mctxtTdGST.Value = 0
        If mctxtTdPST.ValueIsDbNull Then mctxtTdPST.Value = 0
    End Sub

    ''' <summary>
    ''' Runs the tax calculation twice. The first pass rounds to 2 decimals and fills the visible
    ''' GST, PST and total. The second pass uses 4 decimals and the line's real tax code, and fills
    ''' only the precise fields kept on mobjTd.
    ''' </summary>
    Private Sub DetailUpdateTotal(ByVal bUpdateBalance As Boolean)
        DetailFixDbNull()

        Dim cUnitPrice As Decimal = CDec(mctxtTdAmount.Value)
        Dim cGST As Decimal = CDec(mctxtTdGST.Value)
        Dim cPST As Decimal = CDec(mctxtTdPST.Value)
        Dim cItemTotal As Decimal = mobjTd.ItemTotal
        Dim strTaxCode As String = mobjTd.TaxCode
        ' For the display pass only, tax code A is treated as N and G as T; the precise pass below
        ' uses the stored code unchanged.
        If strTaxCode = "A" Then strTaxCode = "N"
        If strTaxCode = "G" Then strTaxCode = "T"
        ' cGST, cPST and cItemTotal are read back after the call, which is how the calculation
        ' returns its results.
        mgrGXTransactions.CalculateTaxTransactionEdit(cUnitPrice, mobjTd.GSTUsed, mobjTd.PSTUsed, mobjTd.PSTChecked, strTaxCode, mdecGSTRate, mdecPSTRate, mdecPSTGSTRate, cGST, cPST, cItemTotal, 2)
        mctxtTdGST.Value = cGST
        mctxtTdPST.Value = cPST
        mobjTd.ItemTotal = cItemTotal

        ' When PST is folded into the expense, the line total includes it; for example, item total
        ' 100.00 with PST 7.00 shows 107.00.
        If DetailPSTExpenseCombine() Then
            mctxtTdTotal.Value = cItemTotal + cPST
        Else
            mctxtTdTotal.Value = cItemTotal
        End If

        ' The balance is refreshed between the two passes, so it works from the rounded values
        ' just written to the controls.
        If bUpdateBalance Then DetailUpdateBalance()

        ' always recalculate precise tax GST and PST for storage
        mgrGXTransactions.CalculateTaxTransactionEdit(cUnitPrice, mobjTd.GSTUsed, mobjTd.PSTUsed, mobjTd.PSTChecked, mobjTd.TaxCode, mdecGSTRate, mdecPSTRate, mdecPSTGSTRate, cGST, cPST, cItemTotal, 4)
        mobjTd.GSTPrecise = cGST
        mobjTd.PSTPrecise = cPST
        mobjTd.TotalPrecise = cItemTotal
    End Sub

    ''' <summary>
    ''' Returns True when the rows do not match the header amount. When the header type is empty, it
    ''' returns False and leaves the labels unchanged.
    ''' </summary>
    Private Function DetailUpdateBalance() As Boolean    ' return True if not balanced
        Dim decGST, decPST, decTdTotal As Decimal
        Dim intFactor As Integer
        decTdTotal = 0

        If cboTransactionType.AEValue <> String.Empty Then
            Dim strColumn As String, strTdTypeColumn As String
            strColumn = mgrGXStatic.StTransactionType(cboTransactionType.AEValue).DefaultColumn
            For Each objTd As clsTd In mlstRows
                strTdTypeColumn = mgrGXStatic.StTransactionDetailType(objTd.usrLine.cboTdTransType.AEValue).DefaultColumn
                ' A row whose detail type uses the same default column as the header counts as
                ' negative. For example, a header amount of 100 with one opposite-column row (item
                ' 90, GST 4.50, PST 5.50) sums to +100 and leaves 0.
                If strColumn = strTdTypeColumn Then
                    intFactor = -1
                Else
                    intFactor = 1
                End If
                decTdTotal = decTdTotal + intFactor * objTd.ItemTotal
                If Not objTd.usrLine.ctxtTdGST.ValueIsDbNull Then
                    decTdTotal = decTdTotal + intFactor * CDec(objTd.usrLine.ctxtTdGST.Value)
                    decGST = decGST + intFactor * CDec(objTd.usrLine.ctxtTdGST.Value)
                End If
                If Not objTd.usrLine.ctxtTdPST.ValueIsDbNull Then
                    decTdTotal = decTdTotal + intFactor * CDec(objTd.usrLine.ctxtTdPST.Value)
                    decPST = decPST + intFactor * CDec(objTd.usrLine.ctxtTdPST.Value)
                End If
            Next

            ' When the header amount is null, mdecAmountLeft keeps its value from the previous
            ' call.
            If Not ctxtAmount.ValueIsDbNull Then
                mdecAmountLeft = decTdTotal - CDec(ctxtAmount.Value)
            End If

            ' The format puts negatives in parentheses and has no leading zero digit, so 0 shows
            ' as ".00" and -12.5 shows as "(12.50)".
            lblSumGSTAmt.Text = decGST.ToString("##,###,###.00;(##,###,###.00)")
            lblSumPSTAmt.Text = decPST.ToString("##,###,###.00;(##,###,###.00)")

            If mdecAmountLeft <> 0 Then
                lblBalanced.Text = utlMsg.GetString(1194084469, mdecAmountLeft.ToString("##,###,###.00;(##,###,###.00)"), "", "")
                lblBalanced.ForeColor = Color.Maroon
                DetailUpdateBalance = True
            Else
                lblBalanced.Text = utlMsg.GetString(-338565693, "", "", "")
                lblBalanced.ForeColor = Color.SeaGreen
                DetailUpdateBalance = False
            End If
        End If
    End Function

    Private Function DetailPSTExpenseCombine() As Boolean
        ' Combining applies only to lines of type E when the business setting PSTDetail is C;
        ' every other case keeps PST separate.
        If mccboTdTransType.AEValue = "E" And mgrGXBusinessInformation.Settings.PSTDetail = "C" Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub mctxtTdAmount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mctxtTdAmount.Leave
        ' Commits the typed text to Value before the totals read it; without this, the calculation
        ' would use the previous amount.
        DirectCast(sender, C1.Win.C1Input.C1NumericEdit).UpdateValueWithCurrentText()
        DetailUpdateTotal(True)
    End Sub

    Private Sub mctxtTdAmount_PostValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles mctxtTdAmount.Validated
        ' Commits the typed text again on validation so the add-all-lines state is based on the
        ' committed amount.
        DirectCast(sender, C1.Win.C1Input.C1NumericEdit).UpdateValueWithCurrentText()
        DetailEnableAddAllLines()
    End Sub

    Private Sub mctxtTdGST_PostValidated(ByVal sender As Object, ByVal e As C1.Win.C1Input.PostValidationEventArgs) Handles mctxtTdGST.PostValidated
        'This validation is here because when the GST is changed using the keyboard, it is not tied to the Tax Code.  The following code forces the tax code to 'Unknown'
        'so that if someone changes the GST without checking the tax code, we don't produce bad data.
        Static blnInMeFirstValidation As Boolean
        ' The Static flag stops the AESelectNothing call below from re-entering this handler while
        ' it runs. Tax code U is not remapped in DetailUpdateTotal, so it reaches both tax passes
        ' unchanged.
        If blnInMeFirstValidation Then
            Exit Sub
        Else
            blnInMeFirstValidation = True
        End If
        mcboTdTax.AESelectNothing()
        mobjTd.TaxCode = "U"
        blnInMeFirstValidation = False
    End Sub

    Private Sub mctxtTdPST_PostValidated(ByVal sender As Object, ByVal e As C1.Win.C1Input.PostValidationEventArgs) Handles mctxtTdPST.PostValidated
        Static blnInMePostValidation As Boolean
        ' Same re-entry guard as the GST handler; a PST of zero or null only clears PSTChecked and
        ' does not touch the tax code.
        If blnInMePostValidation Then
            Exit Sub
        Else
            blnInMePostValidation = True
        End If
        If mctxtTdPST.ValueIsDbNull OrElse CDec(mctxtTdPST.Value) = 0 Then      'Changes the PSTChecked value to false so that correct totals will be displayed if the PST value is zeroed out.
            mobjTd.PSTChecked = False
        Else
            'This validation is here because when the PST is changed using the keyboard, it is not tied to the Tax Code.  The following code forces the tax code to 'Unknown'
            'so that if someone changes the PST without checking the tax code, we don't produce bad data.
            mcboTdTax.AESelectNothing()
            mobjTd.TaxCode = "U"
            mobjTd.PSTChecked = True
        End If
        blnInMePostValidation = False
    End Sub

    Private Sub mctxtTdPST_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mctxtTdPST.ValueChanged
        ' Any change in PST, whether typed or written by DetailUpdateTotal, recomputes the line
        ' and the balance.
        DetailUpdateTotal(True)
    End Sub

    Private Sub mctxtTdGST_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mctxtTdGST.ValueChanged
        DetailUpdateTotal(True)
    End Sub

    Private Sub pnlDetail_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlDetail.Enter
        ' Header controls are copied to objects by MapToObjects before detail editing begins.
        MapToObjects(False)
    End Sub

    Private Sub LoadMemorized()
        ' With unsaved changes, only a No answer to the save prompt goes on to load; any other
        ' answer stops here.
        If mblnDirty Then
            If utlMsg.ShowSaveConfirmation() <> Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        ' Using disposes the selection dialog whether or not a transaction was picked.
        Using f As New frmGXMemorizedSelect
        f.ShowDialog("EN")
        If f.DialogResult = DialogResult.OK Then
            Dim objT As New mgrGXTransactionPack
            objT.LoadMemorized(f.MemorizedTransaction.MemorizedTransactionID)
            ' A next cheque number for the memorized account and type replaces the stored
            ' reference only when one comes back.
            Dim strReference As String = mgrGXTransactions.GetNextChequeNumber(objT.Header.BankAccountID, objT.Header.TransactionType)
            If strReference <> String.Empty Then
                objT.Header.Reference = strReference
            End If
            ' DocSetup runs first so the layout matches the memorized type before the header and
            ' details fill it. False keeps the form's current transaction date.
            DocSetup(True, objT.Header.TransactionType, False)
            LoadHeader(objT, False)
            LoadDetails(objT, False)
            txtTransactionDate.Focus()
        End If
        End Using
    End Sub

    Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
        ' Moving focus to the button first lets the field being edited finish its Leave and
        ' Validated handlers, so its value is committed before saving.
        btnDone.Focus()
        ' Edit mode tracks changes with mobjEditDirty and closes with Cancel when nothing changed
        ' or OK after a successful save. Import modes use mblnDirty and close after a successful
        ' save. Plain entry saves and keeps the form open.
        If mblnEditMode Then
            If Not mobjEditDirty.IsDirty Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If
            If SaveData() Then
                mobjEditDirty.IsDirty = False
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Exit Sub
            End If
        ElseIf mblnBankImportMode Or mblnAnalystAppImportMode Then
            If Not mblnDirty Then
                Me.Close()
                Exit Sub
            End If
            If SaveData() Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Exit Sub
            End If
        Else
            If Not mblnDirty Then
                Me.Close()
                Exit Sub
            End If
            SaveData()
            Exit Sub
        End If
    End Sub

    Private Sub frmTransactionEdit_AEResizeAfterResize() Handles Me.AEResizeAfterResize
        ResizeAdjust1()
    End Sub

    Private Sub ResizeAdjust1()
        utlCmn.RefreshOff(Me)

        ' Records the grid's left edge and the first line control's height, then lays the rows out
        ' again, reloads the grid and reselects the current row, all with redraw suspended.
        mintDefaultControlLeft = cflxMain.Left
        For Each ctlTd As Control In Me.pnlDetail.Controls
            If TypeOf (ctlTd) Is usrTransactionEditLine Then
                mintDefaultControlHeight = ctlTd.Height
                Exit For
            End If
        Next
        ResizeAdjust2()
        ReloadDetailGrid()
        DetailSetCurrentRow(False, True)
        utlCmn.RefreshOn(Me)
    End Sub

    Private Sub ResizeAdjust2()
        'Adjust the row heights for the new row controls

        'Set up the rows
        Dim intHeight As Integer = mccboTdTransType.Height
        ' Every line control and its child controls take the type combo's height and are stacked
        ' from the top; a height of 21 gives tops 0, 21, 42 and so on.
        Dim intTop As Integer = 0

        For Each ctlTd As Control In Me.pnlDetail.Controls
            If TypeOf (ctlTd) Is usrTransactionEditLine Then
                For Each ctl As Control In ctlTd.Controls
                    ctl.Height = intHeight
                Next
                ctlTd.Height = intHeight
                ctlTd.Top = intTop
                intTop = ctlTd.Top + ctlTd.Height
            End If
        Next

        ' row marker
        picTdMarker.Height = intHeight

        ' add button and pnlDetail
        btnTdAccount.Height = intHeight - 2
        ' The account button is made square, 2 pixels smaller than the row height.
        btnTdAccount.Width = intHeight - 2

        ' Places the detail panel directly under the grid's header row so the line controls line
        ' up with the grid.
        pnlDetail.Top = cflxMain.Top + cflxMain.Rows(0).HeightDisplay
    End Sub

    Private Sub AuditNumber_Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If mgrGXPreferences.Settings.ShowNextTransactionNumber Then
            ' Subscribes to observer refreshes only when the preference is on, then refreshes at
            ' once so the number shows without waiting for the first event.
            AddHandler mgrGXObserver.GetObserver.Refresh, New clsObserver.RefreshEventHandler(AddressOf AuditNumberRefresh)
            ' Force a refresh to occur
            Call AuditNumberRefresh(Nothing, Nothing)
        Else
            Me.txtAuditNumber.Visible = False
        End If
    End Sub

    Public Sub AuditNumberRefresh(ByVal Sender As Object, ByVal Args As ObserverEventArgs)
        Me.txtAuditNumber.Text = "#" & mgrGXTransactions.GetNextAuditNumber()
    End Sub

    Private Sub AuditNumber_Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Visibility of the audit number field matches the subscribe condition in Load, so the
        ' handler is removed only when it was added.
        If Me.txtAuditNumber.Visible Then
            ' RemoveHandler matches a new delegate that points to the same method on the same
            ' instance, so this detaches the handler added in Load.
            RemoveHandler mgrGXObserver.GetObserver.Refresh, New clsObserver.RefreshEventHandler(AddressOf AuditNumberRefresh)
        End If
    End Sub

    Private Sub FillCaptions()
        Me.Text = utlMsg.GetString(1702086652, "", "", "")
        btnRecap.Text = utlMsg.GetString(104610256, "", "", "")
        chkPrint.Text = utlMsg.GetString(-649848368, "", "", "")
        lblAmount.Text = utlMsg.GetString(-101727191, "", "", "")
        ' The initial balance caption uses the same string ID as the balanced branch of
        ' DetailUpdateBalance.
        lblBalanced.Text = utlMsg.GetString(-338565693, "", "", "")
        lblContact.Text = utlMsg.GetString(-842874322, "", "", "")
        lblDescription.Text = utlMsg.GetString(-554149085, "", "", "")
        lblDocType.Text = utlMsg.GetString(75642605, "", "", "")
        lblSumGST.Text = utlMsg.GetString(-373539936, "", "", "")
        lblSumPST.Text = utlMsg.GetString(-1106461963, "", "", "")
        lblTransDate.Text = utlMsg.GetString(-2115320053, "", "", "")
        lblTransNo.Text = utlMsg.GetString(990137992, "", "", "")
        lblMemo.agxText = utlMsg.GetString(-208294937, "", "", "")
        stpTips.SetToolTip(btnEdit, utlMsg.GetString(-61872848, "", "", ""))
        stpTips.SetToolTip(btnMemorizeAdd, utlMsg.GetString(1751453099, "", "", ""))
        stpTips.SetToolTip(btnMemorizeLoad, utlMsg.GetString(-1909728942, "", "", ""))
        stpTips.SetToolTip(btnEditNotes, utlMsg.GetString(1269785179, "", "", ""))
        stpTips.SetToolTip(btnViewReceiptImage, utlMsg.GetString(-903637544, "", "", ""))
    End Sub

    Private Sub BankImportLoad(ByVal obj As clsGXMemorizedTransactions)
        txtTransactionDate.AEValue = obj.TransactionDate
        ' The account and reference are applied only when present, so empty values keep the form's
        ' defaults. The amount and description are always overwritten.
        If obj.BankAccountID <> String.Empty Then
            bizBankAccount.AEValue = obj.BankAccountID
            mstrAccountID = obj.BankAccountID
        End If
        If obj.Reference <> String.Empty Then
            cboReference.AEValue = obj.Reference
        End If
        cboDescription.Text = obj.Description
        ctxtAmount.Value = obj.Amount
        mstrFitid = obj.Fitid
        DescriptionEnterLeave(False)
    End Sub

    Private Function FMProImportLoad(ByVal obj As mgrGXTransactionPack) As Boolean
        ' Import loading leaves the form's date in place, marks the form dirty so Done will save,
        ' and selects the first row.
        LoadHeader(obj, False)
        LoadDetails(obj, False)
        mblnDirty = True
        SetButtons()
        mintCurrentRow = 0
        DetailSetCurrentRow(False, True)
        txtTransactionDate.Focus()
    End Function

    Private Function AnalystAppImportLoad(ByVal obj As mgrGXTransactionPack) As Boolean
        LoadHeader(obj, True)
        LoadDetails(obj, False)
        ' When the imported pack has no detail lines, the header description goes onto the current
        ' line so it is not lost.
        If obj.Details.Count = 0 Then
            mtxtTdDescription.Text = obj.Header.Description
        End If
        ' Header types P and R set a flag that marks this import as a receipt or payment.
        If obj.Header.TransactionType = "P" Or obj.Header.TransactionType = "R" Then
            mblnAnalystAppImportModeIsRecPay = True
        End If
        mblnDirty = True
        SetButtons()
        mintCurrentRow = 0
        DetailSetCurrentRow(False, True)
    End Function

    Private Function EditLoad(ByVal obj As mgrGXTransactionPack) As Boolean
        ' The audit number is appended to the window title, and both the transaction date and the
        ' detail data come from the stored transaction.
        Me.Text = Me.Text & utlMsg.GetString(-1532670119, obj.Transaction.AuditNumber.ToString, "", "")  '  for audit number
        LoadHeader(obj, True)
        LoadDetails(obj, True)
        mblnDirty = True
        SetButtons()
        mintCurrentRow = 0
        DetailSetCurrentRow(False, True)
        txtTransactionDate.Focus()
    End Function

    Private Sub LoadHeader(ByVal obj As mgrGXTransactionPack, ByVal blnUseTransactionDate As Boolean)
        ' The flag is raised while fields are filled so handlers such as
        ' mccboTdTransType_AEModified and DetailEditDetails skip their reactions to these values.
        mblnLoadingEditMemorized = True

        If blnUseTransactionDate Then
            txtTransactionDate.AEValue = obj.Header.TransactionDate
        End If

        If obj.Header.BankAccountID <> String.Empty Then
            bizBankAccount.AEValue = obj.Header.BankAccountID
            mstrAccountID = obj.Header.BankAccountID
        End If

        ' Payable and receivable charges take their contact from ContactID; every other type uses
        ' PSAContactID.
        If obj.Header.TransactionType = mgrGXStatic.genmTransactionType.PayableCharge Or _
           obj.Header.TransactionType = mgrGXStatic.genmTransactionType.ReceivableCharge Then
            bizContact.AEValue = obj.Header.ContactID
        Else
            bizContact.AEValue = obj.Header.PSAContactID
        End If

        mstrInternalNotes = obj.Header.InternalNotes
        mstrFitid = obj.Header.Fitid

        mblnWasAddedFromApp = obj.Header.WasAddedFromApp

        cboReference.AEValue = obj.Header.Reference
        cboDescription.Text = obj.Header.Description
        ctxtAmount.Value = obj.Header.Amount
        ctxtNameAddress.Value = obj.Header.NameAndAddress
        txtMemo.agxText = obj.Header.Memo

        ' Print is checked only when the stored value is set and the checkbox is visible, and this
        ' assignment runs chkPrint_CheckedChanged to enable or grey the address fields.
        chkPrint.Checked = obj.Header.PrintChecked And chkPrint.Visible
        mblnLoadingEditMemorized = False
    End Sub


End Class
