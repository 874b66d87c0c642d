''' <summary>
''' Provides the form for entering an opening inventory adjustment for one account: quantity times
''' unit value, shown as a new balance and recorded as a transaction with a single detail. SetupForm
''' fetches the account through the CallbackAccount event and uses it to decide whether the
''' inventory type and commodity fields are shown. It then loads combos and defaults, and clears the
''' dirty flag. Record and Recap both go through PrepareForSave, which zeroes null amounts and
''' checks required fields. PrepareForSave then builds a memorized header and detail, and
''' mgrGXTransactionsProcess converts them into the objects kept in mobjTransaction and
''' mlstTransactionDetails. A successful insert raises Reset.
''' </summary>
Friend Class frmInventoryAdjOpening
    ' class variables
    Private mobjAccount As clsGXAccounts
    Private mobjAccountBalance As clsGXAccountBalance
    ''' <summary>
    ''' Set only when MapToObjectsAndConvert succeeds, and then handed to the warning check, the
    ''' insert and the recap dialog.
    ''' </summary>
    Private mobjTransaction As clsGXTransactions
    Private mlstTransactionDetails As List(Of clsGXTransactionDetails)
    Private mstrInternalNotes As String

    ''' <summary>
    ''' Copied from the account in GetAccount and left False when no account comes back; it controls
    ''' field visibility, combo loading and the inventory type that is saved.
    ''' </summary>
    Private mblnUseDetail As Boolean

    ' form level
    Private mbCanLoad As Boolean = True
    Friend mobjDirtyHelper As New DirtyHelper

    ' building block events
    Friend Event CallbackAccount(ByRef obj As clsGXAccounts)
    ''' <summary>
    ''' Raised only after a successful insert, once the dirty flag is cleared.
    ''' </summary>
    Friend Event Reset(ByRef Sender As Object)

#Region " Windows Form Designer generated code "
    Private Sub InitDirty()
        mobjDirtyHelper.CreateEvents(Me)
    End Sub

    ' setup form and variables
    Public Sub SetupForm()
        ' setup dirty helper for form and trap unsave data changes
        InitDirty()

        ' initialize class object(s)
        Call GetAccount()

        ' initialize form controls
        SetControls()
        SetMasks()

        ' initialize combo boxes
        Call LoadCombos()

        ' mask date and set default date
        Call SetDefaults()

        ' calculate values
        Call Recalc()

        ' clear dirty flag set by all the amount changes
        mobjDirtyHelper.IsDirty = False
    End Sub

#End Region

    Public Property InternalNotes() As String
        Get
            Return mstrInternalNotes
        End Get
        Set(ByVal Value As String)
            mstrInternalNotes = Value
        End Set
    End Property
    Private Sub LoadDescriptionCombo()
        cboDescription.AESetup(50, mgrGXTransactions.LoadDescriptionHistory("I"), True)
    End Sub

    Private Sub GetAccount()
        ' If no handler assigns the argument, mobjAccount stays Nothing and the detail flag stays
        ' False.
        RaiseEvent CallbackAccount(mobjAccount)
        If Not mobjAccount Is Nothing Then
            mobjAccountBalance = mgrGXBalances.GetInventoryAccountBalance(mobjAccount.AccountID, "")
            mblnUseDetail = mobjAccount.UsesInventoryDetail()
        End If
    End Sub

    Private Sub SetControls()
        txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
        ' Without inventory detail the type and grade rows are hidden, and the controls below move
        ' up 48 pixels to close the gap.
        If mblnUseDetail = False Then
            'disable type related fields
            lblInventoryType.Visible = False
            cboInventoryType.Visible = False
            lblInvDetail.Visible = False
            bizAgristabilityCommodityID.Visible = False

            'adjust form layout
            lblInvQty.Top -= 48
            ctxtInvQty.Top -= 48
            lblInvUnitValue.Top -= 48
            ctxtInvUnitValue.Top -= 48
            lblNewBalanceLabel.Top -= 48
            lblNewBalance.Top -= 48
        End If
    End Sub

    Private Sub SetMasks()
        cboReference.AESetup(20, mgrGXTransactions.GetReferenceHistoryList("I"))

        utlC1.NumberFmt(ctxtInvQty, 8, 3, 0.001D, 99999999.999D)
        utlC1.NumberFmt(ctxtInvUnitValue, 8, 4, 0.0001D, 99999999.9999D)
    End Sub

    ' set defults for any fields on the form
    Private Sub SetDefaults()
        ' Uses the same "IN" screen code that MapToObjectsAndConvert writes to ScreenEnteredWith.
        txtTransactionDate.AEValue = mgrGXPreferences.GetDefaultDate("IN")
        cboReference.AEValue = String.Empty
        cboDescription.AEValue = String.Empty

        ctxtInvQty.Value = 0
        ctxtInvUnitValue.Value = 0
    End Sub

    ' load combo boxes on the form
    Private Sub LoadCombos()
        If mblnUseDetail = True Then
            ' The type list is filtered by the account's commodity type.
            cboInventoryType.AESetup(mgrGXStatic.StListInventoryTransactionType(mobjAccount.AgriStabilityCommodityType, "Q"), True)
            ' load agrstability commodity picker lookup
            bizAgristabilityCommodityID.AESetup(mobjAccount.AgriStabilityCommodityType, True)
        End If
        LoadDescriptionCombo()
    End Sub

    ' any time form controls change value update map object
    Private Sub Controls_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtInvQty.Validated, ctxtInvUnitValue.Validated
        ' Runs after a control is validated, so the balance label tracks committed values rather
        ' than each keystroke.
        Call Recalc()
    End Sub

    ' calculate new balance
    Private Sub Recalc()
        Dim iqty, amt, iTmp As Decimal
        ' Nulls are zeroed first so the CDec calls below never receive DBNull.
        Call ResetDbNulls()

        iqty = CDec(ctxtInvQty.Value)
        amt = CDec(ctxtInvUnitValue.Value)

        iTmp = iqty * amt
        ' For example, 2.5 units at 10.1234 gives 25.3085, shown as "25.31". A negative total
        ' would appear in parentheses, and zero shows as ".00" because every integer digit is
        ' optional.
        lblNewBalance.Text = Format(iTmp, "##,###,###.00;(##,###,###.00)")
    End Sub

    ' verify all required fields are entered
    Private Function CheckRequired() As Boolean
        ' Fields are checked in order: description, then quantity, then unit value. The first
        ' failure focuses that field, shows its message and stops, and a zero amount counts as
        ' missing.
        If cboDescription.AEValue = String.Empty Then
            cboDescription.Focus()
            Call utlMsg.ShowErrorMessage(utlMsgBase.Transactions.ErDcDesc, "", "")
            Return False
        ElseIf CDec(ctxtInvQty.Value) = 0 Then
            ctxtInvQty.Focus()
            Call utlMsg.ShowErrorMessage(utlMsgBase.Common.ErRequiredField, "", "")
            Return False
        ElseIf CDec(ctxtInvUnitValue.Value) = 0 Then
            ctxtInvUnitValue.Focus()
            Call utlMsg.ShowErrorMessage(utlMsgBase.Common.ErRequiredField, "", "")
            Return False
        End If
        Return True
    End Function

    Private Sub ResetDbNulls()
        If ctxtInvQty.ValueIsDbNull Then
            ctxtInvQty.Value = 0
        End If

        If ctxtInvUnitValue.ValueIsDbNull Then
            ctxtInvUnitValue.Value = 0
        End If
    End Sub

    ' save transaction
    Public Function Record() As Boolean
        ' PrepareForSave fills mobjTransaction and mlstTransactionDetails, which the warning check
        ' and insert below depend on.
        If Not PrepareForSave() Then Return False

        ' check for warnings
        If Not mgrGXTransactions.TransactionWarnings(mobjTransaction, mlstTransactionDetails, "", False) Then Return False

        ' save the transaction
        If Not mgrGXTransactions.InsertTransaction(mobjTransaction, mlstTransactionDetails, False) Then
            ' SetErrorFocus reads glbError.ErrorField set by the failed insert, then the general
            ' error is shown.
            Call SetErrorFocus()
            Call glbError.ShowError()
            Return False
        Else
            ' save was successful
            mobjDirtyHelper.IsDirty = False
            RaiseEvent Reset(Me)
            Return True
        End If
    End Function

    ' open transaction recap form
    Public Sub Recap()
        ' Builds the same objects as Record but only displays them, without saving.
        If Not PrepareForSave() Then Return

        Dim objRecap As New frmTransactionRecap

        ' popup recap screen
        objRecap.ShowDialog(mobjTransaction, mlstTransactionDetails)
    End Sub

    Private Sub SetErrorFocus()
        ' Other error fields get no focus change, only the general error shown by the caller.
        Select Case glbError.ErrorField
            Case clsGXTransactions.menmFields.TransactionDate
                Call utlMsg.ShowErrorMessage(utlMsgBase.Common.ErDateNotInFiscal, "", "")
                txtTransactionDate.Focus()

            Case clsGXTransactions.menmFields.Description
                Call utlMsg.ShowErrorMessage(utlMsgBase.Transactions.ErDcDesc, "", "")
                cboDescription.Focus()

            Case clsGXTransactions.menmFields.Reference
                cboReference.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Null reset must come before CheckRequired, which converts the values with CDec.
    ''' </summary>
    Private Function PrepareForSave() As Boolean
        ' reset any fields that are db nulls in C1 controls
        Call ResetDbNulls()

        'check if required fields are entered
        If Not CheckRequired() Then Return False

        ' Map values to object/field
        If Not MapToObjectsAndConvert() Then
            Call SetErrorFocus()
            Call glbError.ShowError()
            Return False
        End If

        Return True
    End Function

    ' map form values to transaction objects
    Private Function MapToObjectsAndConvert() As Boolean
        Dim objMemorizedTransactions As New clsGXMemorizedTransactions

        ' set header values
        objMemorizedTransactions.BankAccountID = mobjAccount.AccountID
        ' The total is rounded to cents. For example, 3.5 × 12.3456 = 43.2096 becomes 43.21,
        ' matching the detail Total below.
        objMemorizedTransactions.Amount = utlCmn.Round(CDec(ctxtInvUnitValue.Value) * CDec(ctxtInvQty.Value), 2)
        objMemorizedTransactions.TransactionDate = txtTransactionDate.AEValue
        objMemorizedTransactions.Description = cboDescription.AEValue
        objMemorizedTransactions.Reference = cboReference.Text
        objMemorizedTransactions.ScreenEnteredWith = "IN"
        objMemorizedTransactions.TransactionType = "I"
        objMemorizedTransactions.InternalNotes = mstrInternalNotes

        Dim objDetail As New clsGXMemorizedTransactionDetails

        ' set detail values
        objDetail.AccountID = mobjAccount.AccountID
        ' The detail keeps the unit value in Amount and the count in Quantity, and Total holds
        ' their rounded product.
        objDetail.Amount = CDec(ctxtInvUnitValue.Value)
        objDetail.Description = cboDescription.AEValue
        objDetail.Quantity = CDec(ctxtInvQty.Value)
        objDetail.Total = utlCmn.Round(objDetail.Quantity * objDetail.Amount, 2)
        objDetail.TransactionDetailType = "V"

        ' Accounts without inventory detail always record type "O".
        If mblnUseDetail Then
            objDetail.InventoryTransactionType = cboInventoryType.AEValue
        Else
            objDetail.InventoryTransactionType = "O"
        End If

        ' Read even when the picker is hidden because detail is off.
        objDetail.AgriStabilityCommodityID = bizAgristabilityCommodityID.AEValue

        Dim colDetails As New List(Of clsGXMemorizedTransactionDetails)
        colDetails.Add(objDetail)           'only one detail for this screen

        ' Cleared so any ErrorField seen by SetErrorFocus comes from this processing attempt.
        glbError.ClearError()
        Dim objTransactionsProcess As New mgrGXTransactionsProcess

        If Not objTransactionsProcess.ProcessTransaction(objMemorizedTransactions, colDetails, "") Then
            Return False
        Else
            ' The processed header and details, not the memorized objects, are what Record and
            ' Recap use.
            mobjTransaction = objTransactionsProcess.GetHeader
            mlstTransactionDetails = objTransactionsProcess.GetDetails
            Return True
        End If
    End Function

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' keep form location at last position
        Call utlForm.SetPosition(Me)
    End Sub

    Private Sub DescriptionEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDescription.AEEditButtonClicked
        Using dlg As New frmTransactionDescription

            ' If the dialog cannot initialise, the error is shown and the combo is left unchanged.
            If Not dlg.InitializeForm(cboDescription, cboDescription.AEValue) Then
                Call glbError.ShowError()
                Exit Sub
            End If

            ' Reloads the description history only when the dialog returns OK, so edits made there
            ' appear in the combo.
            If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then LoadDescriptionCombo()
        End Using
    End Sub

    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This caption comes from the message table in every language, while the others below are
        ' replaced only when the language is not English.
        Label4.Text = utlMsg.GetString(utlMsgBase.frmInventoryAdjustment.lblTransNo, "", "", "")

        If prxLanguage.IsEnglish() = False Then
            Label3.Text = "Date :"
            Label5.Text = "Description :"

            lblInvUnitValue.Text = "Valeur par unité :"
            lblNewBalanceLabel.Text = "Totale :"
            lblInvQty.Text = "Quantité :"
            lblInvDetail.Text = "Grade :"
            lblInventoryType.Text = "Type de transaction :"
        End If
    End Sub

End Class
