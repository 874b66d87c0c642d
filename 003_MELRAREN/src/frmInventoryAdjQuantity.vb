''' <summary>
''' The form records an inventory quantity adjustment for one account, valued at the account's
''' current average unit value. SetupForm gets the account from the host through the CallbackAccount
''' event, loads its inventory balance, and then sets up the controls, combos and defaults before
''' clearing the dirty flag. Each time the quantity is validated, the projected quantity and balance
''' are recomputed. Record and Recap both call PrepareForSave, which checks the input, builds a
''' memorized transaction with one detail line, converts it through mgrGXTransactionsProcess and
''' keeps the resulting header and details. Record then checks for warnings, inserts the
''' transaction, and raises Reset when it succeeds.
''' </summary>
Friend Class frmInventoryAdjQuantity

    ''' <summary>
    ''' Filled by whichever handler answers CallbackAccount; the balance and the detail flag are
    ''' loaded only when it comes back as something other than Nothing.
    ''' </summary>
    Private mobjAccount As clsGXAccounts
    Private mobjAccountBalance As clsGXAccountBalance
    Private mobjTransaction As clsGXTransactions
    Private mlstTransactionDetails As List(Of clsGXTransactionDetails)
    Private mstrInternalNotes As String
    ''' <summary>
    ''' True when the account uses inventory detail; it decides whether the type and commodity
    ''' controls are shown and where the detail's inventory transaction type comes from.
    ''' </summary>
    Private mblnUseDetail As Boolean

    ''' <summary>
    ''' ByRef so the handler can hand the account back by assigning the argument.
    ''' </summary>
    Friend Event CallbackAccount(ByRef obj As clsGXAccounts)
    ''' <summary>
    ''' Raised only after a successful insert, once the dirty flag has been cleared.
    ''' </summary>
    Friend Event Reset(ByRef Sender As Object)

    Friend mobjDirtyHelper As New DirtyHelper

#Region "Initialization"

    Public Sub New()
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' GetAccount must run first because SetMasks, LoadCombos and MapToForm all read the account or
    ''' its balance. Recalc runs last so the new-value labels reflect the default quantity of 0. The
    ''' dirty flag is cleared at the end so that values set during setup do not count as user edits.
    ''' </summary>
    Public Sub SetupForm()
        InitDirty()

        GetAccount()
        SetControls()
        SetMasks()
        LoadCombos()
        SetDefaults()
        MapToForm()
        Recalc()

        Me.mobjDirtyHelper.IsDirty = False

    End Sub

    Public Property InternalNotes() As String
        Get
            Return mstrInternalNotes
        End Get
        Set(ByVal Value As String)
            mstrInternalNotes = Value
        End Set
    End Property

    Private Sub InitDirty()
        Me.mobjDirtyHelper.CreateEvents(Me)
    End Sub

    Private Sub LoadDescriptionCombo()
        Me.cboDescription.AESetup(50, mgrGXTransactions.LoadDescriptionHistory("I"), True)
    End Sub

    Private Sub GetAccount()
        RaiseEvent CallbackAccount(mobjAccount)

        If Not mobjAccount Is Nothing Then
            mobjAccountBalance = mgrGXBalances.GetInventoryAccountBalance(mobjAccount.AccountID, "")
            mblnUseDetail = mobjAccount.UsesInventoryDetail()
        End If

    End Sub

    Private Sub SetControls()
        ' Set date range
        txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal())

        ' Without inventory detail, the detail controls are hidden and the quantity row moves up
        ' 48 to close the gap they leave.
        If Not mblnUseDetail Then
            lblInventoryType.Visible = False
            lblInventoryType.Visible = False
            cboInventoryType.Visible = False
            lblInvDetail.Visible = False
            bizAgristabilityCommodityID.Visible = False

            lblInvQty.Top -= 48
            ctxtInvQty.Top -= 48
        End If

    End Sub

    Private Sub SetMasks()
        cboReference.AESetup(20, mgrGXTransactions.GetReferenceHistoryList("I"))

        ' The lower limit is the negated current quantity. With 120 on hand, the entry is limited
        ' to -120 or more, so the new quantity cannot drop below zero.
        utlC1.NumberFmt(ctxtInvQty, 8, 3, -mobjAccountBalance.Quantity, 99999999.999D)

    End Sub

    Private Sub SetDefaults()
        txtTransactionDate.AEValue = mgrGXPreferences.GetDefaultDate("IN")
        cboReference.AEValue = String.Empty
        cboDescription.AEValue = String.Empty
        ctxtInvQty.Value = 0

    End Sub

    Private Sub LoadCombos()
        If mblnUseDetail Then
            cboInventoryType.AESetup(mgrGXStatic.StListInventoryTransactionType(mobjAccount.AgriStabilityCommodityType, "Q"), True)
            bizAgristabilityCommodityID.AESetup(mobjAccount.AgriStabilityCommodityType, True)
        End If

        LoadDescriptionCombo()

    End Sub

    Private Sub MapToForm()
        lblOldQty.Text = Format(mobjAccountBalance.Quantity, "##,###,##0.000;(##,###,##0.000)")
        lblOldVal.Text = Format(mobjAccountBalance.AvgUnitValue, "###,##0.0000")
        lblOldBalance.Text = Format(mobjAccountBalance.Balance, "##,###,###.00;(##,###,###.00)")
        ' The new unit value equals the old one because this adjustment changes only the quantity.
        lblNewVal.Text = Format(mobjAccountBalance.AvgUnitValue, "###,##0.0000")

    End Sub

    Private Sub Controls_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtInvQty.Validated
        Recalc()
    End Sub

    ''' <summary>
    ''' With a quantity of 100, an average unit value of 2.5 and an entry of -10, the new quantity
    ''' shows 90.000 and the new balance shows 225.00.
    ''' </summary>
    Private Sub Recalc()
        Dim decNewQty As Decimal
        Dim decUnitValue As Decimal

        ' DBNull is replaced with 0 first so that CDec on the quantity cannot fail.
        ResetDbNulls()

        decNewQty = mobjAccountBalance.Quantity + CDec(ctxtInvQty.Value)
        decUnitValue = mobjAccountBalance.AvgUnitValue

        lblNewQty.Text = Format(decNewQty, "##,###,##0.000;(##,###,##0.000)")
        lblNewBalance.Text = Format(decNewQty * decUnitValue, "##,###,###.00;(##,###,###.00)")

    End Sub

    ''' <summary>
    ''' The description is checked before the quantity, and focus goes to the first field that
    ''' fails; a zero adjustment is rejected because it would change nothing.
    ''' </summary>
    Private Function CheckRequired() As Boolean
        If cboDescription.AEValue = String.Empty Then
            cboDescription.Focus()
            utlMsg.ShowErrorMessage(-194921560, "", "")
            Return False

        ElseIf CDec(ctxtInvQty.Value) = 0 Then
            ctxtInvQty.Focus()
            utlMsg.ShowErrorMessage(-1515912925, "", "")
            Return False

        Else
            Return True

        End If

    End Function

    Private Sub ResetDbNulls()
        If ctxtInvQty.ValueIsDbNull Then
            ctxtInvQty.Value = 0
        End If

    End Sub

    Public Function Record() As Boolean

        If PrepareForSave() = False Then
            Return False
        End If

        ' Stops the save when the warning check returns False.
        If mgrGXTransactions.TransactionWarnings(mobjTransaction, mlstTransactionDetails, "", False) = False Then
            Return False
        End If

        If mgrGXTransactions.InsertTransaction(mobjTransaction, mlstTransactionDetails, False) = False Then
            SetErrorFocus()
            glbError.ShowError()
            Return False

        Else
            ' The dirty flag is cleared before Reset so the host sees a clean form.
            Me.mobjDirtyHelper.IsDirty = False
            RaiseEvent Reset(Me)
            Return True

        End If

    End Function

    ''' <summary>
    ''' Builds the same converted transaction as Record and only displays it; nothing is inserted.
    ''' </summary>
    Public Sub Recap()

        If PrepareForSave() = False Then
            Return
        End If

        Dim frmTXR As New frmTransactionRecap

        frmTXR.ShowDialog(mobjTransaction, mlstTransactionDetails)

    End Sub

    Private Sub SetErrorFocus()
        ' Moves focus to the control that matches the error field set during processing; any other
        ' code leaves focus where it is.
        Select Case glbError.ErrorField
            Case 763
                utlMsg.ShowErrorMessage(1448826112, "", "")
                txtTransactionDate.Focus()
            Case 769
                utlMsg.ShowErrorMessage(-194921560, "", "")
                cboDescription.Focus()
            Case 768
                cboReference.Focus()
        End Select

    End Sub

    ''' <summary>
    ''' Both Record and Recap rely on this step to rebuild mobjTransaction and
    ''' mlstTransactionDetails from the current inputs.
    ''' </summary>
    Private Function PrepareForSave() As Boolean

        ResetDbNulls()

        If Not CheckRequired() Then
            Return False
        End If

        If Not MapToObjectsAndConvert() Then
            SetErrorFocus()
            glbError.ShowError()
            Return False
        End If

        Return True

    End Function

    Private Function MapToObjectsAndConvert() As Boolean

        Dim objMemTrans As New clsGXMemorizedTransactions
        Dim objMemTransDtl As clsGXMemorizedTransactionDetails
        Dim lstMemDetails As New List(Of clsGXMemorizedTransactionDetails)

        objMemTrans.BankAccountID = mobjAccount.AccountID
        ' With an average of 2.5 and a quantity of -10, the header amount is -25.00, rounded to
        ' cents.
        objMemTrans.Amount = utlCmn.Round(mobjAccountBalance.AvgUnitValue * CDec(ctxtInvQty.Value), 2)
        objMemTrans.TransactionDate = txtTransactionDate.AEValue
        objMemTrans.Description = cboDescription.AEValue
        objMemTrans.Reference = cboReference.Text
        objMemTrans.ScreenEnteredWith = "IN"
        objMemTrans.TransactionType = "I"
        objMemTrans.InternalNotes = mstrInternalNotes

        objMemTransDtl = New clsGXMemorizedTransactionDetails
        objMemTransDtl.AccountID = mobjAccount.AccountID
        ' The detail's Amount holds the unit value, while Total holds the rounded extension of
        ' quantity times that value.
        objMemTransDtl.Amount = mobjAccountBalance.AvgUnitValue
        objMemTransDtl.Description = cboDescription.AEValue
        objMemTransDtl.Quantity = CDec(ctxtInvQty.Value)   'qty of this detail
        objMemTransDtl.Total = utlCmn.Round(objMemTransDtl.Quantity * mobjAccountBalance.AvgUnitValue, 2)     'qty * unit price
        objMemTransDtl.TransactionDetailType = "V"
        If mblnUseDetail Then
            objMemTransDtl.InventoryTransactionType = cboInventoryType.AEValue
        Else
            ' Accounts without inventory detail always use type "O".
            objMemTransDtl.InventoryTransactionType = "O"
        End If
        ' This value is read even when the control is hidden.
        objMemTransDtl.AgriStabilityCommodityID = bizAgristabilityCommodityID.AEValue
        lstMemDetails.Add(objMemTransDtl)

        ' The error is cleared so that SetErrorFocus and ShowError report only errors from this
        ' processing run.
        glbError.ClearError()
        Dim objMemProcess As New mgrGXTransactionsProcess
        If objMemProcess.ProcessTransaction(objMemTrans, lstMemDetails, "") = False Then
            Return False

        Else
            ' The converted header and details replace any kept from an earlier Record or Recap.
            mobjTransaction = objMemProcess.GetHeader
            mlstTransactionDetails = objMemProcess.GetDetails

            Return True

        End If

    End Function

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        utlForm.SetPosition(Me)

    End Sub

#End Region

#Region "System Events"

    ''' <summary>
    ''' Opens the description list editor and reloads the combo after OK so that additions and edits
    ''' appear.
    ''' </summary>
    Private Sub DescriptionEdit_Click(sender As Object, e As System.EventArgs) Handles cboDescription.AEEditButtonClicked

        ' Used to add/edit entries in description list
        Dim frmDList As New frmTransactionDescription

        If frmDList.InitializeForm(cboDescription, cboDescription.AEValue) = False Then
            glbError.ShowError()
            Return
        End If

        If frmDList.ShowDialog() = Windows.Forms.DialogResult.OK Then

            LoadDescriptionCombo()

        End If

    End Sub

    ''' <summary>
    ''' Label2 always comes from the message resource; the other captions are replaced with French
    ''' text only when the language is not English.
    ''' </summary>
    Private Sub FillFrenchCaptions(sender As Object, e As System.EventArgs) Handles Me.Load

        Label2.Text = utlMsg.GetString(1044225367, "", "", "")

        If Not prxLanguage.IsEnglish() Then
            Label3.Text = "Date :"
            Label5.Text = "Description :"
            Label16.Text = "Valeur par unité :"
            Label17.Text = "Totale :"
            Label10.Text = "Courant"
            Label1.Text = "Total"
            Label14.Text = "Quantité :"
            Label13.Text = "Conditionnel"
            lblInventoryType.Text = "Type de transaction :"
            lblInvDetail.Text = "Grade :"
            lblInvQty.Text = "Quantité :"
        End If

    End Sub

#End Region

End Class
