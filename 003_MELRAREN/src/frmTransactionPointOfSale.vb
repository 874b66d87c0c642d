''' <summary>
''' Point of sale: a sale entered as priced lines (usrPointOfSaleEditLine), paid in cash, by cheque
''' or card into a bank account (a deposit) or put on the customer's account (a receivable charge).
''' Taxes are added to each line's amount. mgrGXTransactionsProcess builds the transaction, screen
''' "PS", so recording it moves the next invoice number on; the invoice is printed on request
''' through mgrGXInvoices. Lines on an account tied to inventory take their grade from
''' frmInventoryDetailPos.
''' </summary>
Friend Class frmTransactionPointOfSale
    Implements IAEForm

#Region " Variables "

    ''' <summary>
    ''' Lines in screen order; a line's index sets its vertical position and tab order. The two
    ''' dictionaries below are keyed by the line control itself, so their entries must be removed
    ''' whenever a line is cleared or deleted.
    ''' </summary>
    Private mlstLines As New List(Of usrPointOfSaleEditLine)
    ''' <summary>
    ''' A line has an entry only once its account text has resolved to an account. MapToObjects
    ''' reads a missing entry as "no account" and either skips the line or refuses the sale.
    ''' </summary>
    Private mdicAccounts As New Dictionary(Of usrPointOfSaleEditLine, clsGXAccounts)
    ''' <summary>
    ''' Inventory details for a line, taken from a loaded detail or from the frmInventoryDetailPos
    ''' dialog. MapToObjects uses them only while the line's account still has an
    ''' InventoryAccountID.
    ''' </summary>
    Private mdicInventory As New Dictionary(Of usrPointOfSaleEditLine, clsGXInventoryDetails)

    ''' <summary>
    ''' Empty for a new sale. The edit InitializeForm sets it; it is passed to ProcessTransaction
    ''' and TransactionWarnings, and it makes SaveData reverse and reinsert. btnRecord_Click clears
    ''' it, so the next sale is inserted.
    ''' </summary>
    Private mstrEditTransactionID As String = String.Empty
    ''' <summary>
    ''' Set only by a successful MapToObjects, from the processor's result. SaveData, printing and
    ''' the recap read it, so MapToObjects must run first.
    ''' </summary>
    Private mobjTransaction As clsGXTransactions
    Private mlstDetails As List(Of clsGXTransactionDetails)
    ''' <summary>
    ''' Guards the one-time setup of the lookups, because InitializeForm can run again on the same
    ''' form.
    ''' </summary>
    Private mblnSetup As Boolean = False
    ''' <summary>
    ''' While True, CalculateTotals returns at once and SetLineAccount keeps the line's tax code
    ''' instead of taking the account's. This lets a batch of control changes go through without a
    ''' recalculation for each one.
    ''' </summary>
    Private mblnLoading As Boolean = False

    Private mdecGSTRate As Decimal
    Private mdecPSTRate As Decimal
    ''' <summary>
    ''' Rate passed to the tax calculation as the PST rate combined with GST. With basis "A" it is
    ''' the plain PST rate. Otherwise it compounds: PST 0.07 and GST 0.05 give 0.07 + 0.07 × 0.05 =
    ''' 0.0735.
    ''' </summary>
    Private mdecPSTGSTRate As Decimal
    ''' <summary>
    ''' Saved on the header with the rates. An empty basis on a loaded header makes SetupForm fall
    ''' back to the business settings.
    ''' </summary>
    Private mstrPSTBasis As String = String.Empty
    Private mstrPSTDetail As String = String.Empty

    ''' <summary>
    ''' Pixel spacing of the lines: line n sits at y = n × 24 in pnlLines.
    ''' </summary>
    Private Const mcintLineHeight As Integer = 24

#End Region

#Region " Properties "

    ''' <summary>
    ''' The transaction recorded last; empty before the first sale is recorded.
    ''' </summary>
    Public ReadOnly Property TransactionId() As String
        Get
            If mobjTransaction Is Nothing Then Return String.Empty
            Return mobjTransaction.TransactionID
        End Get
    End Property

#End Region

#Region " Initialize "

    'New sale
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        ' A Nothing header makes SetupForm take its tax rates from the business settings.
        SetupForm(Nothing)
        ClearForm()
        Return True
    End Function

    'Edit a recorded sale: recording reverses it and records the new one
    Public Function InitializeForm(ByVal strTransactionID As String) As Boolean
        Dim obj As New mgrGXTransactionPack
        ' On failure the error is set and the form is neither set up nor cleared, so the caller
        ' must not show it.
        If Not obj.LoadTransaction(strTransactionID) Then
            glbError.SetError(utlMsgBase.DatagenNew.ForeignRecordMissing, clsGXTransactionDetails.menmFields.TransactionID, "TransactionID", "", "")
            Return False
        End If
        mstrEditTransactionID = strTransactionID
        ' SetupForm must come before ClearForm, because AddLine builds each line's tax list from
        ' the rates. ClearForm must come before LoadPack, which fills the empty line that
        ' ClearForm creates.
        SetupForm(obj.Header)
        ClearForm()
        LoadPack(obj)
        Return True
    End Function

    'FM Pro sale import
    Public Function InitializeFormFMProSale(ByVal obj As mgrGXTransactionPack) As Boolean
        ' mstrEditTransactionID is not set here, so recording an imported sale inserts it as a new
        ' transaction.
        SetupForm(obj.Header)
        ClearForm()
        LoadPack(obj)
        Return True
    End Function

    ''' <summary>
    ''' The tax rates are those stored on a transaction being loaded, else the business settings.
    ''' </summary>
    Private Sub SetupForm(ByVal objHeader As clsGXMemorizedTransactions)
        If Not mblnSetup Then
            AESetupBase(Me)
            bizContact.AESetup(mgrGXStatic.genmContactType.Customer, True)
            bizBankAccount.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)
            mblnSetup = True
        End If

        ' A header whose PSTBasis is empty carries no usable rates, so the current business
        ' settings apply.
        If objHeader Is Nothing OrElse objHeader.PSTBasis = String.Empty Then
            With mgrGXBusinessInformation.Settings()
                mdecGSTRate = .GSTRate
                mdecPSTRate = .PSTRate
                mstrPSTBasis = .PSTBasis
                mstrPSTDetail = .PSTDetail
                mdecPSTGSTRate = .AdjustedPSTRate
            End With
        Else
            mdecGSTRate = objHeader.GSTRate
            mdecPSTRate = objHeader.PSTRate
            mstrPSTBasis = objHeader.PSTBasis
            mstrPSTDetail = objHeader.PSTDetail
            ' The header stores no combined rate, so it is rebuilt here the same way
            ' AdjustedPSTRate is used for new sales.
            If objHeader.PSTBasis = "A" Then
                mdecPSTGSTRate = objHeader.PSTRate
            Else
                mdecPSTGSTRate = objHeader.PSTRate + (objHeader.PSTRate * objHeader.GSTRate)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ready for the next sale: the point-of-sale customer and bank account from the preferences,
    ''' the next invoice number and one empty line.
    ''' </summary>
    Private Sub ClearForm()
        ' Suppresses recalculation while the old lines are removed and the fields take their
        ' defaults. The single CalculateTotals at the end then runs with the flag cleared.
        mblnLoading = True
        For Each usrLine As usrPointOfSaleEditLine In mlstLines
            pnlLines.Controls.Remove(usrLine)
            ' The removed line controls are disposed here. Their dictionary entries are cleared
            ' just below, so no stale key outlives its control.
            usrLine.Dispose()
        Next
        mlstLines.Clear()
        mdicAccounts.Clear()
        mdicInventory.Clear()

        With mgrGXPreferences.Settings()
            bizContact.AEValue = .POSCashContactID
            bizBankAccount.AEValue = .POSBankAccountID
            txtReference.Text = CStr(.NextInvoiceNumber)
        End With
        txtTransactionDate.AEValue = mgrGXPreferences.GetDefaultDate("PS")
        txtDescription.Text = String.Empty
        optCash.Checked = True
        chkPrint.Checked = False
        ' Leaves exactly one empty line, which LoadPack reuses as mlstLines(0).
        AddLine()
        mblnLoading = False
        CalculateTotals()
    End Sub

    Private Sub LoadPack(ByVal obj As mgrGXTransactionPack)
        mblnLoading = True
        With obj.Header
            txtTransactionDate.AEValue = .TransactionDate
            txtReference.Text = .Reference
            txtDescription.Text = .Description
            ' A charge sale stores the customer in ContactID. A deposit stores it only in
            ' PSAContactID, as MapToObjects writes it, so both are tried.
            If .ContactID <> String.Empty Then
                bizContact.AEValue = .ContactID
            Else
                bizContact.AEValue = .PSAContactID
            End If
            ' A header without a bank account (a charge) keeps the bank account taken from the
            ' preferences.
            If .BankAccountID <> String.Empty Then bizBankAccount.AEValue = .BankAccountID
            ' Type "R" wins over the cheque and card flags. Cash is chosen only when no other
            ' option is, so exactly one option ends up checked.
            optCharge.Checked = (.TransactionType = "R")
            optCheque.Checked = .IsCheque And .TransactionType <> "R"
            optCreditCard.Checked = .IsCreditCard And .TransactionType <> "R"
            optCash.Checked = Not (optCharge.Checked Or optCheque.Checked Or optCreditCard.Checked)
        End With

        ' The first detail fills the line left by ClearForm and each later detail adds a line.
        ' With no details, the one empty line stays.
        Dim blnFirst As Boolean = True
        For Each objMem As clsGXMemorizedTransactionDetails In obj.Details
            Dim usrLine As usrPointOfSaleEditLine
            If blnFirst Then
                usrLine = mlstLines(0)
                blnFirst = False
            Else
                usrLine = AddLine()
            End If
            usrLine.cboTdTransType.AETrySet(objMem.TransactionDetailType)
            ' mblnLoading is True here, so SetLineAccount leaves the tax alone. The stored
            ' description and tax set after it then override the account's own.
            SetLineAccount(usrLine, mgrGXAccounts.GetAccount(objMem.AccountID))
            usrLine.txtTdDescription.Text = objMem.Description
            usrLine.ctxtTdQuantity.Value = objMem.Quantity
            usrLine.ctxtTdAmount.Value = objMem.Amount
            ' GetTaxCode drops any stored tax whose current rate is zero.
            usrLine.cboTdTax.AEValue = GetTaxCode(objMem.GSTUsed = "Y", objMem.PSTUsed = "Y")
            If objMem.InventoryDetails IsNot Nothing Then mdicInventory(usrLine) = objMem.InventoryDetails
            ' Updates the line's amount box. The totals wait until mblnLoading is cleared below.
            CalculateLine(usrLine)
        Next
        mblnLoading = False
        CalculateTotals()
    End Sub

#End Region

#Region " Lines "

    Private Function AddLine() As usrPointOfSaleEditLine
        Dim usrLine As New usrPointOfSaleEditLine
        usrLine.Name = "usrPointOfSaleEditLine" & mlstLines.Count
        ' Location and tab order come from the count before this line is added. Each line gets a
        ' block of 20 tab indexes: the fourth line starts at 60, at y = 72.
        usrLine.Location = New Point(0, mlstLines.Count * mcintLineHeight)
        usrLine.SetTabOrder(mlstLines.Count * 20)

        Dim lstTypes As New List(Of clsGXTransactionDetailType)
        For Each strType As String In New String() {"I", "K", "E"}
            lstTypes.Add(mgrGXStatic.StTransactionDetailType(strType))
        Next
        ' Only the types "I", "K" and "E" are offered, with "I" as the default.
        usrLine.cboTdTransType.AESetup(lstTypes, "I")
        ' The tax list depends on which rates are non-zero. "N" is the default until an account
        ' sets a tax code.
        usrLine.cboTdTax.AESetup(mgrGXTransactions.GetTaxesPointOfSale(mdecGSTRate > 0, mdecPSTRate > 0), "N")
        usrLine.ctxtTdQuantity.Value = 1D
        usrLine.ctxtTdAmount.Value = 0D
        usrLine.ctxtTdTotal.Value = 0D
        ' The total column is computed by CalculateLine and never typed.
        usrLine.ctxtTdTotal.ReadOnly = True
        ' Enabled only by SetLineAccount, for an account tied to inventory.
        usrLine.btnTdEdit.Enabled = False

        ' Every handler finds its line through GetLine(sender), so one set of handlers serves all
        ' lines.
        AddHandler usrLine.txtTdAccount.Validated, AddressOf LineAccount_Validated
        AddHandler usrLine.ctxtTdQuantity.ValueChanged, AddressOf LineValue_Changed
        AddHandler usrLine.ctxtTdAmount.ValueChanged, AddressOf LineValue_Changed
        AddHandler usrLine.cboTdTax.AEModified, AddressOf LineValue_Changed
        AddHandler usrLine.btnTdEdit.Click, AddressOf LineEdit_Click
        AddHandler usrLine.btnTdDelete.Click, AddressOf LineDelete_Click
        AddHandler usrLine.btnTdAdd.Click, AddressOf LineAdd_Click

        mlstLines.Add(usrLine)
        pnlLines.Controls.Add(usrLine)
        Return usrLine
    End Function

    Private Function GetLine(ByVal sender As Object) As usrPointOfSaleEditLine
        Dim ctl As Control = TryCast(sender, Control)
        ' Walks up the parent chain from the control that raised the event. If the sender is not
        ' inside a line, ctl ends as Nothing and so does the result, which every caller checks.
        While ctl IsNot Nothing AndAlso Not TypeOf ctl Is usrPointOfSaleEditLine
            ctl = ctl.Parent
        End While
        Return DirectCast(ctl, usrPointOfSaleEditLine)
    End Function

    ''' <summary>
    ''' Sets the line's account; a new account brings its description and its taxes.
    ''' </summary>
    Private Sub SetLineAccount(ByVal usrLine As usrPointOfSaleEditLine, ByVal objAccount As clsGXAccounts)
        ' Clearing leaves the typed text as it is. MapToObjects then refuses the line unless both
        ' its text is blank and its amount is zero.
        If objAccount Is Nothing Then
            mdicAccounts.Remove(usrLine)
            usrLine.btnTdEdit.Enabled = False
            Return
        End If
        mdicAccounts(usrLine) = objAccount
        usrLine.txtTdAccount.Text = objAccount.AccountString
        ' Fills the description only when it is blank, so text the user typed is kept.
        If usrLine.txtTdDescription.Text.Trim = String.Empty Then usrLine.txtTdDescription.Text = objAccount.Description
        ' Outside loading, a new account resets the tax code to the account's own taxes.
        If Not mblnLoading Then usrLine.cboTdTax.AEValue = GetTaxCode(objAccount.GSTUsed = "Y", objAccount.PSTUsed = "Y")
        usrLine.btnTdEdit.Enabled = (objAccount.InventoryAccountID <> String.Empty)
    End Sub

    Private Function GetTaxCode(ByVal blnGST As Boolean, ByVal blnPST As Boolean) As String
        ' A tax whose rate is zero is dropped. An account using GST and PST, with a PST rate of 0,
        ' gets "G".
        If blnGST And mdecGSTRate = 0 Then blnGST = False
        If blnPST And mdecPSTRate = 0 Then blnPST = False
        If blnGST And blnPST Then Return "B"
        If blnGST Then Return "G"
        If blnPST Then Return "P"
        Return "N"
    End Function

    Private Shared Function GetDecimal(ByVal ctl As C1.Win.C1Input.C1NumericEdit) As Decimal
        ' A blank or null numeric edit reads as zero, so an empty quantity gives a zero amount
        ' rather than an error.
        If ctl.ValueIsDbNull OrElse ctl.Value Is Nothing Then Return 0D
        Return CDec(ctl.Value)
    End Function

    ''' <summary>
    ''' The line amount is quantity times price; the taxes are added on top of it.
    ''' </summary>
    Private Sub CalculateLine(ByVal usrLine As usrPointOfSaleEditLine, Optional ByRef decGST As Decimal = 0D, Optional ByRef decPST As Decimal = 0D)
        ' The amount is rounded to cents before tax. Quantity 3 at 2.499 gives 7.497, shown as
        ' 7.50.
        Dim decAmount As Decimal = utlCmn.Round(GetDecimal(usrLine.ctxtTdQuantity) * GetDecimal(usrLine.ctxtTdAmount), 2)
        Dim strTax As String = usrLine.cboTdTax.AEValue
        ' Tax codes: "B" means both taxes, "G" GST only, "P" PST only, "N" none.
        Dim strGSTUsed As String = If(strTax = "G" Or strTax = "B", "Y", "N")
        Dim strPSTUsed As String = If(strTax = "P" Or strTax = "B", "Y", "N")
        Dim decTotal As Decimal
        decGST = 0D
        decPST = 0D
        ' The GST and PST go back to the caller through the ByRef parameters. decTotal from the
        ' helper is not used here.
        mgrGXTransactions.CalculateTaxTransactionEdit(decAmount, strGSTUsed, strPSTUsed, True, "N", mdecGSTRate, mdecPSTRate, mdecPSTGSTRate, decGST, decPST, decTotal)
        ' The box shows the pre-tax amount. CalculateTotals and MapToObjects add the taxes on top
        ' of it.
        usrLine.ctxtTdTotal.Value = decAmount
    End Sub

    Private Sub CalculateTotals()
        If mblnLoading Then Return
        Dim decGSTTotal As Decimal = 0D
        Dim decPSTTotal As Decimal = 0D
        Dim decTotal As Decimal = 0D
        For Each usrLine As usrPointOfSaleEditLine In mlstLines
            Dim decGST As Decimal
            Dim decPST As Decimal
            ' Recalculating every line also refreshes each line's amount box before it is read
            ' below.
            CalculateLine(usrLine, decGST, decPST)
            decGSTTotal += decGST
            decPSTTotal += decPST
            ' The sale total is each pre-tax amount plus its GST and PST, the same sum
            ' MapToObjects stores as the header amount.
            decTotal += GetDecimal(usrLine.ctxtTdTotal) + decGST + decPST
        Next
        ' The "c" format uses the current culture's currency format.
        lblGSTAmount.Text = decGSTTotal.ToString("c")
        lblPSTAmount.Text = decPSTTotal.ToString("c")
        lblTotalAmount.Text = decTotal.ToString("c")
    End Sub

#End Region

#Region " Record "

    ''' <summary>
    ''' Builds the sale from the screen: lines without an account and amount are left out, and a sale
    ''' with no line left is refused as an empty transaction.
    ''' </summary>
    Friend Function MapToObjects() As Boolean

        ' Cleared so that a failure reports only this run's error.
        glbError.ClearError()

        Dim objHeader As New clsGXMemorizedTransactions
        Dim lstDetails As New List(Of clsGXMemorizedTransactionDetails)
        Dim objContact As clsGXContacts = Nothing
        ' The contact is fetched only when one is chosen. It supplies the default description and
        ' the name and address.
        If bizContact.AEValue <> String.Empty Then objContact = bizContact.AEGetContact()

        With objHeader
            .ScreenEnteredWith = "PS"
            ' A charge becomes type "R" on the customer's account. Every other option becomes a
            ' deposit "D" into the chosen bank account.
            If optCharge.Checked Then
                .TransactionType = "R"
                .ContactID = bizContact.AEValue
            Else
                .TransactionType = "D"
                .BankAccountID = bizBankAccount.AEValue
            End If
            ' The customer is always kept here, so LoadPack can restore it for a deposit, which
            ' has no ContactID.
            .PSAContactID = bizContact.AEValue
            .TransactionDate = txtTransactionDate.AEValue
            .Reference = txtReference.Text.Trim
            .Description = txtDescription.Text.Trim
            ' A blank description falls back to the customer's list name, cut to 50 characters,
            ' and without a customer to the screen's "PS" text.
            If .Description = String.Empty Then
                If objContact IsNot Nothing Then
                    .Description = utlCmn.TrimString(objContact.ListName, 50)
                Else
                    .Description = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TransactionScreen, "PS")
                End If
            End If
            If objContact IsNot Nothing Then .NameAndAddress = utlCmn.TrimString(objContact.ShipTo, 240)
            .IsCash = optCash.Checked
            .IsCheque = optCheque.Checked
            .IsCreditCard = optCreditCard.Checked
            .IsCharge = optCharge.Checked
            ' The rates are saved on the header, so a later edit computes with them rather than
            ' the current settings.
            .GSTRate = mdecGSTRate
            .PSTRate = mdecPSTRate
            .PSTBasis = mstrPSTBasis
            .PSTDetail = mstrPSTDetail
        End With

        ' Counts only kept lines, so skipped blank lines leave no gaps. The error for a line
        ' without an account reports this number.
        Dim intSortOrder As Integer = 1
        Dim decTotal As Decimal = 0D
        For Each usrLine As usrPointOfSaleEditLine In mlstLines
            Dim decGST As Decimal
            Dim decPST As Decimal
            ' Taxes are recomputed from the current control values, not read from the labels.
            CalculateLine(usrLine, decGST, decPST)
            Dim decAmount As Decimal = GetDecimal(usrLine.ctxtTdTotal)
            If Not mdicAccounts.ContainsKey(usrLine) Then
                ' A wholly blank line (no account text, zero amount) is skipped. Text that did not
                ' resolve to an account, or an amount without an account, stops the whole sale.
                If decAmount = 0 And usrLine.txtTdAccount.Text.Trim = String.Empty Then Continue For
                glbError.SetError(utlMsgBase.DatagenNew.ForeignKeyRequired, clsGXTransactionDetails.menmFields.AccountID, intSortOrder, "AccountID", "", "")
                Return False
            End If
            Dim objAccount As clsGXAccounts = mdicAccounts(usrLine)
            Dim objDetail As New clsGXMemorizedTransactionDetails
            With objDetail
                .SortOrder = intSortOrder
                .TransactionDetailType = usrLine.cboTdTransType.AEValue
                .AccountID = objAccount.AccountID
                .Description = usrLine.txtTdDescription.Text
                .Quantity = GetDecimal(usrLine.ctxtTdQuantity)
                .Amount = GetDecimal(usrLine.ctxtTdAmount)
                .Total = decAmount
                ' The line-level tax code stays "N". The GST and PST flags come from the computed
                ' amounts, so a tax that came to zero is marked unused.
                .TaxCode = "N"
                .GSTUsed = If(decGST <> 0, "Y", "N")
                .PSTUsed = If(decPST <> 0, "Y", "N")
                .AddPST = (decPST <> 0)
                .GSTAmount = decGST
                .PSTAmount = decPST
                ' An inventory grade is dropped if the line's account is no longer tied to
                ' inventory.
                If mdicInventory.ContainsKey(usrLine) AndAlso objAccount.InventoryAccountID <> String.Empty Then
                    ' The grade comes from the inventory dialog; the units and value are the line's.
                    Dim objInventory As clsGXInventoryDetails = mdicInventory(usrLine)
                    ' Every entry is given the line's full quantity and amount.
                    For Each objInv As clsGXInventoryDetail In objInventory.Details
                        objInv.Quantity = .Quantity
                        objInv.Amount = decAmount
                    Next
                    .InventoryDetails = objInventory
                End If
            End With
            lstDetails.Add(objDetail)
            ' Pre-tax amounts plus taxes, matching lblTotalAmount.
            decTotal += decAmount + decGST + decPST
            intSortOrder += 1
        Next
        ' Reached when every line was skipped as blank.
        If lstDetails.Count = 0 Then
            glbError.SetError(utlMsgBase.Transactions.ErNoTransGen, "", "", "")
            Return False
        End If
        objHeader.Amount = decTotal

        Dim objProcess As New mgrGXTransactionsProcess
        ' The edit ID lets the processor treat the sale as a replacement. On failure the error is
        ' already set and the previous mobjTransaction is left as it was.
        If Not objProcess.ProcessTransaction(objHeader, lstDetails, mstrEditTransactionID) Then Return False
        ' SaveData records the header and details returned by the processor, not the ones built
        ' above.
        mobjTransaction = objProcess.GetHeader
        mlstDetails = objProcess.GetDetails
        Return True

    End Function

    ''' <summary>
    ''' Records the sale built by MapToObjects, in place of the one being edited if any, and prints
    ''' its invoice when asked. A failed print leaves the sale recorded.
    ''' </summary>
    Friend Function SaveData() As Boolean
        Dim blnSaved As Boolean
        ' A new sale is inserted. An edited one is reversed and the new version recorded in its
        ' place.
        If mstrEditTransactionID = String.Empty Then
            blnSaved = mgrGXTransactions.InsertTransaction(mobjTransaction, mlstDetails)
        Else
            blnSaved = mgrGXTransactions.ReverseInsertTransaction(mstrEditTransactionID, mobjTransaction, mlstDetails)
        End If
        ' Printing happens only after the sale is saved.
        If Not blnSaved Then Return False

        If chkPrint.Checked Then
            ' A print failure is shown, but True is still returned, because the sale is already
            ' recorded.
            If Not mgrGXInvoices.PrintInvoice(mobjTransaction) Then glbError.ShowError()
        End If
        Return True
    End Function

    Private Function Record() As Boolean
        ' Commits the focused control's pending edit first; otherwise its value would be missing
        ' from MapToObjects.
        If TypeOf Me.ActiveControl Is IAEInputControl Then
            If Not DirectCast(Me.ActiveControl, IAEInputControl).agxCommitChange Then
                glbError.ShowError()
                Return False
            End If
        End If
        If Not MapToObjects() Then
            glbError.ShowError()
            Return False
        End If
        ' When TransactionWarnings returns False, nothing is saved and no error is shown here.
        If Not mgrGXTransactions.TransactionWarnings(mobjTransaction, mlstDetails, mstrEditTransactionID) Then Return False
        If Not SaveData() Then
            glbError.ShowError()
            Return False
        End If
        Return True
    End Function

#End Region

#Region " Events "

    Private Sub LineAccount_Validated(ByVal sender As Object, ByVal e As EventArgs)
        Dim usrLine As usrPointOfSaleEditLine = GetLine(sender)
        If usrLine Is Nothing Then Return
        Dim strText As String = usrLine.txtTdAccount.Text.Trim
        ' Unchanged text skips the lookup, so revalidating a line does not reset a tax code the
        ' user changed.
        If mdicAccounts.ContainsKey(usrLine) AndAlso mdicAccounts(usrLine).AccountString = strText Then Return
        If strText = String.Empty Then
            SetLineAccount(usrLine, Nothing)
        Else
            ' If the text matches no account, GetAccountFromText's result is passed as is, and a
            ' Nothing clears the line's account.
            SetLineAccount(usrLine, mgrGXAccounts.GetAccountFromText(strText))
        End If
        CalculateTotals()
    End Sub

    Private Sub LineValue_Changed(ByVal sender As Object, ByVal e As EventArgs)
        CalculateTotals()
    End Sub

    Private Sub LineEdit_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim usrLine As usrPointOfSaleEditLine = GetLine(sender)
        ' Inventory detail needs a resolved account, as the button's enabling already requires.
        If usrLine Is Nothing OrElse Not mdicAccounts.ContainsKey(usrLine) Then Return
        Dim frm As New frmInventoryDetailPos
        frm.AEDialog = True
        Dim objInventory As clsGXInventoryDetails = Nothing
        If mdicInventory.ContainsKey(usrLine) Then objInventory = mdicInventory(usrLine)
        ' The dialog starts from the line's current inventory detail, if any.
        If Not frm.InitializeForm(mdicAccounts(usrLine), objInventory) Then
            glbError.ShowError()
            Return
        End If
        ' A cancelled dialog keeps the previous detail.
        If frm.ShowDialog() = DialogResult.OK Then mdicInventory(usrLine) = frm.InventoryDetails
    End Sub

    Private Sub LineDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim usrLine As usrPointOfSaleEditLine = GetLine(sender)
        If usrLine Is Nothing Then Return
        mdicAccounts.Remove(usrLine)
        mdicInventory.Remove(usrLine)
        ' The last remaining line is blanked instead of removed, so the form always has a line.
        If mlstLines.Count = 1 Then
            usrLine.txtTdAccount.Text = String.Empty
            usrLine.txtTdDescription.Text = String.Empty
            usrLine.ctxtTdQuantity.Value = 1D
            usrLine.ctxtTdAmount.Value = 0D
            usrLine.btnTdEdit.Enabled = False
        Else
            mlstLines.Remove(usrLine)
            pnlLines.Controls.Remove(usrLine)
            usrLine.Dispose()
            For i As Integer = 0 To mlstLines.Count - 1
                ' Location inside a scrolled panel is relative to the visible area, so the scroll
                ' offset is subtracted to close the gap left by the deleted line.
                mlstLines(i).Location = New Point(0, i * mcintLineHeight - pnlLines.VerticalScroll.Value)
            Next
        End If
        CalculateTotals()
    End Sub

    Private Sub LineAdd_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Focus goes to the type box of the new line.
        AddLine().cboTdTransType.Focus()
    End Sub

    Private Sub btnRecord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecord.Click
        If Not Record() Then Return
        ' As a dialog, the form closes with OK after one sale. Otherwise it resets for the next
        ' sale and clears the edit ID, so that sale is inserted.
        If AEDialog Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            mstrEditTransactionID = String.Empty
            ClearForm()
        End If
    End Sub

    Private Sub btnRecap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecap.Click
        ' The recap runs the full build and process step without saving. It also replaces
        ' mobjTransaction and mlstDetails.
        If Not MapToObjects() Then
            glbError.ShowError()
            Return
        End If
        Dim frm As New frmTransactionRecap
        frm.ShowDialog(mobjTransaction, mlstDetails)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub optCharge_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optCharge.CheckedChanged
        ' A sale on account goes to receivables, so no bank account is needed.
        bizBankAccount.Enabled = Not optCharge.Checked
    End Sub

    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Non-English users get French captions. English keeps the designer's text.
        If prxLanguage.IsEnglish() = False Then
            Me.Text = "Point de vente"
            lblContact.Text = "Client :"
            lblTransactionDate.Text = "Date :"
            lblReference.Text = "Facture no :"
            lblDescription.Text = "Description :"
            grpPayment.Text = "Paiement"
            optCash.Text = "Comptant"
            optCheque.Text = "Chèque"
            optCreditCard.Text = "Carte de crédit"
            optCharge.Text = "Compte"
            lblBankAccount.Text = "Dépôt dans :"
            lblColType.Text = "Type"
            lblColAccount.Text = "Compte"
            lblColDescription.Text = "Description"
            lblColQuantity.Text = "Quantité"
            lblColPrice.Text = "Prix"
            lblColTotal.Text = "Montant"
            lblColTax.Text = "Taxe"
            lblTotal.Text = "Total :"
            chkPrint.Text = "Imprimer la facture"
            btnRecord.Text = "&Enregistrer"
            btnRecap.Text = "Réc&ap"
            btnClose.Text = "&Fermer"
        End If
        ' The tax names follow the business's province, as the point-of-sale tax list shows them.
        lblGST.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TaxesColumn, "G") & " :"
        lblPST.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TaxesColumn, "P") & " :"
    End Sub

#End Region

End Class
