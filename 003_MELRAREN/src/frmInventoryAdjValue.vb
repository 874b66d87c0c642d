''' <summary>
''' Revalues the existing stock of one inventory account by replacing its average unit value while
''' keeping the quantity unchanged. SetupForm asks the host for the account through the
''' CallbackAccount event, loads that account's balance, fills the controls and shows the old and
''' new figures, and Recalc refreshes the new figures whenever the unit value is validated. Record
''' and Recap both go through PrepareForSave, which checks the required fields and turns the entry
''' into a processed header and detail list. Both results are kept in fields so Recap can display
''' them and Record can insert them. After a successful insert, the form raises Reset so the host
''' can clear it.
''' </summary>
Friend Class frmInventoryAdjValue
    Inherits frmBase


    Friend Event CallbackAccount(ByRef obj As clsGXAccounts)
    Friend Event Reset(ByRef Sender As Object)

    ''' <summary>
    ''' Filled only by the host's handler for CallbackAccount, which receives it ByRef.
    ''' </summary>
    Private mobjAccount As clsGXAccounts
    Private mobjAccountBalance As clsGXAccountBalance
    Private mobjTransaction As clsGXTransactions
    ''' <summary>
    ''' Set only by MapToObjectsAndConvert, so they hold the last successfully prepared transaction.
    ''' </summary>
    Private mlstTransactionDetails As List(Of clsGXTransactionDetails)

    Private mstrInternalNotes As String
    Public Property InternalNotes() As String
        Get
            Return mstrInternalNotes
        End Get
        Set(ByVal value As String)
            mstrInternalNotes = value
        End Set
    End Property

    Friend mobjDirtyHelper As New DirtyHelper

    Public Sub SetupForm()
        ' Change tracking is hooked up before any value is written, so the reset of IsDirty at the
        ' end can cover everything loaded here.
        InitDirty()
        GetAccount()
        SetControls()
        SetMasks()
        LoadDescriptionCombo()
        SetDefaults()
        MapToForm()
        Recalc()

        ' Loading defaults and balance figures is not a user edit, so the form starts clean.
        mobjDirtyHelper.IsDirty = False

    End Sub

    Private Sub InitDirty()
        mobjDirtyHelper.CreateEvents(Me)
    End Sub

    Private Sub LoadDescriptionCombo()
        cboDescription.AESetup(50, mgrGXTransactions.LoadDescriptionHistory("I"), True)
    End Sub

    Private Sub GetAccount()
        RaiseEvent CallbackAccount(mobjAccount)
        If Not mobjAccount Is Nothing Then
            ' The balance is loaded only when the host supplied an account.
            mobjAccountBalance = mgrGXBalances.GetInventoryAccountBalance(mobjAccount.AccountID, "")
        End If

    End Sub

    Private Sub SetControls()
        txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
    End Sub

    Private Sub SetMasks()

        cboReference.AESetup(20, mgrGXTransactions.GetReferenceHistoryList("I"))

        ' Limits the unit value to four decimals with an upper bound of 99999999.9999.
        utlC1.NumberFmt(ctxtInvUnitValue, 8, 4, 0, 99999999.9999D)

    End Sub

    Private Sub SetDefaults()
        txtTransactionDate.AEValue = mgrGXPreferences.GetDefaultDate("IN")
        cboReference.AEValue = String.Empty
        cboDescription.AEValue = String.Empty
        ctxtInvUnitValue.Value = 0
    End Sub

    Private Sub Controls_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtInvUnitValue.Validated

        Recalc()

    End Sub

    Private Sub MapToForm()

        lblOldQty.Text = Format(mobjAccountBalance.Quantity, "##,###,##0.000;(##,###,##0.000)")
        lblOldVal.Text = Format(mobjAccountBalance.AvgUnitValue, "###,##0.0000")
        lblOldBalance.Text = Format(mobjAccountBalance.Balance, "##,###,###.00;(##,###,###.00)")

        ' Quantity is not changed by a revaluation, so the new quantity equals the old one.
        lblNewQty.Text = Format(mobjAccountBalance.Quantity, "##,###,##0.000;(##,###,##0.000)")

    End Sub

    Private Sub Recalc()

        Dim curQty As Decimal
        Dim curUnitValue As Decimal

        Call ResetDbNulls()

        curQty = mobjAccountBalance.Quantity

        curUnitValue = CDec(ctxtInvUnitValue.Value)

        lblNewVal.Text = Format(curUnitValue, "###,##0.0000")
        ' New balance is quantity times the entered unit value. For example, 40 units at 12.5 give
        ' 500.00, and negative results show in parentheses.
        lblNewBalance.Text = Format(curQty * curUnitValue, "##,###,###.00;(##,###,###.00)")

    End Sub

    Private Sub ResetDbNulls()

        ' Replaces an empty entry with 0 so that the later CDec calls do not receive DBNull.
        If ctxtInvUnitValue.ValueIsDbNull Then ctxtInvUnitValue.Value = 0

    End Sub

    Private Function CheckRequired() As Boolean

        If cboDescription.AEValue = String.Empty Then
            cboDescription.Focus()
            utlMsg.ShowErrorMessage(-194921560, "", "")
            Return False
        End If

        ' A zero unit value is rejected, so a revaluation can never set the value to zero.
        If ctxtInvUnitValue.ValueIsDbNull OrElse CDec(ctxtInvUnitValue.Value) = 0 Then
            ctxtInvUnitValue.Focus()
            utlMsg.ShowErrorMessage(-1515912925, "", "")
            Return False
        End If

        Return True

    End Function

    Public Function Record() As Boolean

        If Not PrepareForSave() Then Return False

        ' Warnings are checked before inserting, and a False result stops the save.
        If Not mgrGXTransactions.TransactionWarnings(mobjTransaction, mlstTransactionDetails, "", False) Then Return False

        ' Save the transaction and exit
        If Not mgrGXTransactions.InsertTransaction(mobjTransaction, mlstTransactionDetails, False) Then

            Call SetErrorFocus()

            glbError.ShowError()
            Return False
        End If

        mobjDirtyHelper.IsDirty = False

        ' Signals the host only after the insert succeeded and the dirty flag was cleared.
        RaiseEvent Reset(Me)

        Return True

    End Function

    Public Sub Recap()
        ' Recap shows the same processed transaction that Record would insert, without saving it.
        If Not PrepareForSave() Then Exit Sub

        Dim frm As New frmTransactionRecap

        frm.ShowDialog(mobjTransaction, mlstTransactionDetails)

    End Sub

    Private Sub SetErrorFocus()

        ' Maps the field reported by the last error to its control, showing a message for the date
        ' and description cases only.
        Select Case glbError.ErrorField
            Case 763
                utlMsg.ShowErrorMessage(1448826112, "", "")
                txtTransactionDate.Focus()
            Case 769
                utlMsg.ShowErrorMessage(-194921560, "", "")
                cboDescription.Focus()
            Case 768
                ' Errors for Reference are coming as informational warnings, on save only.
                cboReference.Focus()
        End Select

    End Sub

    Private Function PrepareForSave() As Boolean

        ' Nulls are cleared first because both CheckRequired and the conversion read the unit
        ' value with CDec.
        Call ResetDbNulls()

        If Not CheckRequired() Then Return False

        If Not MapToObjectsAndConvert() Then
            Call SetErrorFocus()

            glbError.ShowError()
            Return False
        End If

        Return True

    End Function

    Private Function MapToObjectsAndConvert() As Boolean

        'Convert:
        Dim objTransactionAM As New clsGXMemorizedTransactions
        With objTransactionAM
            .BankAccountID = mobjAccount.AccountID
            ' The header carries no amount; the change in value travels in the detail's Total.
            .Amount = 0
            .TransactionDate = txtTransactionDate.AEValue
            .Description = cboDescription.AEValue
            .Reference = cboReference.Text
            .ScreenEnteredWith = "IN"
            .TransactionType = "I"
            .InternalNotes = mstrInternalNotes
        End With

        Dim objTransactionDetailAM As New clsGXMemorizedTransactionDetails
        With objTransactionDetailAM
            .AccountID = mobjAccount.AccountID
            ' The detail's Amount is the new unit value, not a money total.
            .Amount = CDec(ctxtInvUnitValue.Value)
            .Description = cboDescription.AEValue
            ' Value change is (new unit value minus old average) times quantity, rounded to cents.
            ' For example, new 12.5, average 10 and quantity 40 give 2.5 × 40 = 100.00, and a
            ' lower new value gives a negative total.
            .Total = utlCmn.Round(((CDec(ctxtInvUnitValue.Value) - mobjAccountBalance.AvgUnitValue) * mobjAccountBalance.Quantity), 2)
            .TransactionDetailType = "V"
            .InventoryTransactionType = "V"
        End With

        Dim lstTransactionDetailsAM As New List(Of clsGXMemorizedTransactionDetails)
        lstTransactionDetailsAM.Add(objTransactionDetailAM)

        'Process:
        Call glbError.ClearError()

        Dim mgrTransaction As New mgrGXTransactionsProcess
        If Not mgrTransaction.ProcessTransaction(objTransactionAM, lstTransactionDetailsAM, "") Then Return False

        ' The processed header and details replace the earlier ones only when processing
        ' succeeded.
        mobjTransaction = mgrTransaction.GetHeader
        mlstTransactionDetails = mgrTransaction.GetDetails

        Return True

    End Function

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Saves the form position whenever it closes.
        utlForm.SetPosition(Me)

    End Sub

    Private Sub DescriptionEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDescription.AEEditButtonClicked

        Dim frm As New frmTransactionDescription

        If Not frm.InitializeForm(cboDescription, cboDescription.AEValue) Then
            glbError.ShowError()
            Exit Sub
        End If

        ' The description list is reloaded only after an OK result, so the combo reflects any
        ' edits made in the dialog.
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            LoadDescriptionCombo()
        End If

    End Sub

    ''' <summary>
    ''' Label2 always takes its text from the message table, and the other captions are replaced
    ''' only when the language is not English.
    ''' </summary>
    Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) Handles Me.Load
        Label2.Text = utlMsg.GetString(1044225367, "", "", "")

        If Not prxLanguage.IsEnglish() Then
            Label3.Text = "Date :"
            Label5.Text = "Description :"

            Label6.Text = "Valeur par unité :"
            Label17.Text = "Totale :"
            Label16.Text = "Valeur par unité :"
            Label14.Text = "Quantité :"
            Label13.Text = "Conditionnel"
            Label10.Text = "Courant"
            Label1.Text = "Total"
            Label9.Text = "Saisir la valeur (exprimée en dollars) des unités de stocks existantes si la valeur a été modifiée. Veuillez prendre note que cette valeur doit être supérieure à zéro."
        End If
    End Sub
End Class
