' Loads saved detail lines into the grid, turns the header and grid rows into
' memorized-transaction objects, and from those into transaction objects that are saved, recapped
' or memorized. SaveData and Recap both start with PrepareForSave, which commits the active
' control's pending edit, then runs MapToObjects to fill mobjHeader and mlstDetails, then
' MapToObjectsConvert to fill mobjTransaction and mlstTransactionDetails. SaveData then inserts a
' new transaction or replaces the one being edited, clears the dirty flag, may print a cheque, and
' resets the form through DocSetup. Failures are reported through glbError, whose ErrorField and
' ErrorRow let SetErrorFocus and HasInventoryError move to the failing control or row. LoadDetails
' and MapToObjects both walk the grid by setting mintCurrentRow and calling DetailSetCurrentRow,
' so each row's values are read from or written to the shared detail controls and mobjTd.
Partial Friend Class frmTransactionEdit
    Inherits frmBase

#Region " Main Process "

    Private Sub LoadDetails(ByVal obj As mgrGXTransactionPack, blnEdit As Boolean)
        ' Set for the whole load so that mcboTdTax_AEModified ignores the tax combo changes made
        ' by AETrySet below; it is cleared once the last row is loaded.
        mblnLoadingEditMemorized = True
        utlCmn.RefreshOff(pnlDetail)
        utlCmn.RefreshOff(lblBalanced)

        For Each o As clsGXMemorizedTransactionDetails In obj.Details
            ' The grid is cleared only once, before the first detail, and every later detail adds
            ' a row. With an empty Details list the grid is left untouched, but the balance is
            ' still recomputed.
            If obj.Details.IndexOf(o) = 0 Then
                DetailDeleteAllRows()
            Else
                DetailAddRow()
            End If
            mccboTdTransType.AEValue = o.TransactionDetailType
            ' The first matching case wins, so types "4" and "5" never get a contact of their own
            ' even when ContactID is filled; MapToObjects later gives those types the header
            ' contact.
            Select Case True
                Case o.TransactionDetailType = "4" Or o.TransactionDetailType = "5"
                    DetailSetContact(Nothing)
                Case o.ContactID <> String.Empty
                    DetailSetContact(o.GetContact)
                Case Else
                    DetailSetAccount(o.GetAccount)
            End Select
            ''PartialGST
            If blnEdit Then
                ' Only an edit restores the saved GST and PST status; otherwise mobjTd keeps the
                ' values it already had.
                mobjTd.GSTUsed = o.GSTUsed
                mobjTd.PSTUsed = o.PSTUsed
            End If

            mobjTd.TaxCode = o.TaxCode
            mobjTd.PSTChecked = o.AddPST
            DetailLoadTaxCombo()

            mtxtTdDescription.Text = o.Description
            mobjTd.ItemTotal = o.Total
            mobjTd.TotalPrecise = o.TotalPrecise

            mctxtTdQuantity.Value = o.Quantity
            mctxtTdAmount.Value = o.Amount

            ' Runs after DetailLoadTaxCombo, so the saved code is chosen from the reloaded list.
            mcboTdTax.AETrySet(mobjTd.TaxCode)
            mctxtTdGST.Value = o.GSTAmount
            mobjTd.GSTPrecise = o.GSTPrecise
            mctxtTdPST.Value = o.PSTAmount
            mobjTd.PSTPrecise = o.PSTPrecise

            ' One-based position, so the second detail gets RecId 2.
            mobjTd.RecId = obj.Details.IndexOf(o) + 1

            mobjTd.InventoryDetails = o.InventoryDetails

            mobjTd.Payments = o.Payments
            mobjTd.CapitalAsset = o.CapitalAsset
            mobjTd.CCASchedule = o.CCASchedule101


            DetailSetUnits()

            DetailEnable()
            ' Each row's total is updated with False, and the balance is recomputed only once,
            ' after the loop.
            DetailUpdateTotal(False)
        Next

        DetailUpdateBalance()

        utlCmn.RefreshOn(pnlDetail)
        utlCmn.RefreshOn(lblBalanced)

        mblnLoadingEditMemorized = False
    End Sub

    Private Sub mobjEditDirty_Dirtied() Handles mobjEditDirty.Dirtied
        SetButtons()
    End Sub

    ''' <summary>
    ''' Works as a one-shot timer: it focuses the transaction type combo on its first tick and then
    ''' turns itself off.
    ''' </summary>
    Private Sub tmrFocus_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFocus.Tick
        mccboTdTransType.Focus()
        tmrFocus.Enabled = False
    End Sub

    Private Sub mcboTdTax_AEModified(sender As Object, e As EventArgs) Handles mcboTdTax.AEModified
        If mblnLoadingEditMemorized Then Return

        Dim strTaxCode As String = mcboTdTax.AEValue
        ' The stored code can differ from the combo value: picking "G" stores "T" with PST
        ' unchecked and zeroed, picking "A" stores "N" the same way, and any other value such as
        ' "T" is stored as is with PST checked.
        Select Case strTaxCode
            Case "G" 'All taxes selected, but GST is selected to be fully entered
                mobjTd.TaxCode = "T"
                mobjTd.PSTChecked = False
                mctxtTdPST.Value = 0
            Case "A"  'No taxes selected
                mobjTd.TaxCode = "N"
                mobjTd.PSTChecked = False
                mctxtTdPST.Value = 0
            Case Else 'All or track only
                mobjTd.TaxCode = strTaxCode
                mobjTd.PSTChecked = True
        End Select
        ' Recalculates with True, unlike the load path, which passes False.
        DetailUpdateTotal(True)
    End Sub

    Private Sub btnDescriptionEdit_Click(sender As Object, e As EventArgs) Handles cboDescription.AEEditButtonClicked
        Dim frmDesc As New frmTransactionDescription

        If Not frmDesc.InitializeForm(cboDescription, cboDescription.Text) Then
            glbError.ShowError()
            Exit Sub
        End If

        ' After OK the combo is reloaded so it shows the edited descriptions, and the caret goes
        ' to the end of the text.
        If frmDesc.ShowDialog() = DialogResult.OK Then
            LoadDescriptionCombo()

            If cboDescription.CanFocus Then
                cboDescription.Focus()
                cboDescription.SelectionStart = cboDescription.AEValue.Length
            End If
        End If
    End Sub


#End Region

    Private Sub frmTransactionEdit_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown


        ' Select Case True takes the first matching case, so the same key does different things by
        ' culture: Alt+M runs Memorize Add in English but Edit in French. Alt+N works in any
        ' culture.
        Select Case True
            Case glbCulture.IsEnglish And e.Alt And e.KeyCode = Keys.E
                btnEdit.PerformClick()
                ' Suppressing the key press keeps the shortcut from also reaching the focused
                ' control.
                e.SuppressKeyPress = True
            Case glbCulture.IsFrench And e.Alt And e.KeyCode = Keys.M
                btnEdit.PerformClick()
                e.SuppressKeyPress = True
            Case glbCulture.IsEnglish And e.Alt And e.KeyCode = Keys.L
                btnMemorizeLoad.PerformClick()
                e.SuppressKeyPress = True
            Case glbCulture.IsFrench And e.Alt And e.KeyCode = Keys.C
                btnMemorizeLoad.PerformClick()
                e.SuppressKeyPress = True
            Case glbCulture.IsEnglish And e.Alt And e.KeyCode = Keys.M
                btnMemorizeAdd.PerformClick()
                e.SuppressKeyPress = True
            Case glbCulture.IsFrench And e.Alt And e.KeyCode = Keys.R
                btnMemorizeAdd.PerformClick()
                e.SuppressKeyPress = True
            Case e.Alt And e.KeyCode = Keys.N
                btnEditNotes.PerformClick()
                e.SuppressKeyPress = True
        End Select

    End Sub

    Private Sub btnEditNotes_Click(sender As Object, e As EventArgs) Handles btnEditNotes.Click
        Using frmNotes As New frmTransactionNotes

            ' The notes stay in mstrInternalNotes until MapToObjects copies them to the header.
            ' Cancelling leaves them and both dirty flags unchanged.
            If Not frmNotes.InitializeForm(mstrInternalNotes, "", False) Then
                glbError.ShowError()
                Exit Sub
            End If

            If frmNotes.ShowDialog = DialogResult.OK Then
                mstrInternalNotes = frmNotes.InternalNotes
                mblnDirty = True
                mobjEditDirty.IsDirty = True
            End If
        End Using
    End Sub


    Private Sub btnViewReceiptImage_Click(sender As Object, e As EventArgs) Handles btnViewReceiptImage.Click

        ' A file path takes precedence over the in-memory image. When neither is set, the click
        ' does nothing.
        If mstrReceiptImagePath <> String.Empty Then
            If Not utlGXLocal.ShowImageInWindows(mstrReceiptImagePath) Then
                glbError.ShowError()
                Return
            End If
        Else
            If mobjReceiptImage IsNot Nothing Then
                If Not utlGXLocal.ShowImageInWindows(mobjReceiptImage) Then
                    glbError.ShowError()
                    Return
                End If
            End If
        End If
    End Sub

    Private Sub btnMemorize_Click(sender As Object, e As EventArgs) Handles btnMemorizeAdd.Click
        Dim frmAdd As frmGXMemorizedAdd

        ' True keeps detail lines with a zero amount, so the memorized copy has every row that has
        ' an account.
        MapToObjects(True)
        frmAdd = New frmGXMemorizedAdd
        frmAdd.Header = mobjHeader
        frmAdd.Details = mlstDetails
        frmAdd.ShowDialog()
        frmAdd.Dispose()
    End Sub

#Region " Save and recap "

    Private Function SaveData() As Boolean
        If Not PrepareForSave() Then Return False

        If Not mblnEditMode Then
            ' A new transaction is checked with an empty ID; an edit passes its own ID.
            If Not mgrGXTransactions.TransactionWarnings(mobjTransaction, mlstTransactionDetails, String.Empty, False) Then Return False
            ' In import mode the row ID and the app flag are stamped before the insert, so the
            ' inserted record carries them.
            If mblnAnalystAppImportMode Then
                mobjTransaction.RowID = mstrAnalystAppRowID
                mobjTransaction.WasAddedFromApp = True
            End If
            If Not mgrGXTransactions.InsertTransaction(mobjTransaction, mlstTransactionDetails, mblnAnalystAppImportMode) Then
                ' When HasInventoryError returns True it has already shown the error with its own
                ' inventory prompt, so the generic error display is skipped.
                If HasInventoryError() Then
                    Return False

                Else
                    SetErrorFocus()
                    glbError.ShowError()
                    Return False
                End If

            End If
        Else
            If Not mgrGXTransactions.TransactionWarnings(mobjTransaction, mlstTransactionDetails, mstrEditTransactionID, False) Then
                Return False
            End If

            If Not mgrGXTransactions.ReverseInsertTransaction(mstrEditTransactionID, mobjTransaction, mlstTransactionDetails) Then
                If HasInventoryError() Then
                    Return False
                Else
                    SetErrorFocus()
                    glbError.ShowError()
                    Return False
                End If
            End If
        End If

        ' Cleared only after the insert or replace has succeeded.
        mblnDirty = False    'Data has been saved so dirty flag can be reset

        If mgrGXPreferences.Settings.ChequePrintImmediately And _
            mobjTransaction.PrintChecked Then
            ' A failed cheque print shows an error, but the save still returns True.
            If Not mgrGXCheques.PrintCheque(mobjTransaction) Then
                glbError.ShowError()
            End If
        End If

        cboTransactionType.Focus()
        ' Resets the form for the next entry.
        DocSetup(True, "", False)
        Return True
    End Function

    Private Sub Recap()
        ' Uses the same preparation as a save, so the recap shows exactly what would be written,
        ' but nothing is stored.
        If Not PrepareForSave() Then Exit Sub
        Dim frmRecap As New frmTransactionRecap
        frmRecap.ShowDialog(mobjTransaction, mlstTransactionDetails)
    End Sub

    Private Function PrepareForSave() As Boolean
        'Before anything, clear out the last control's edit status in case it's dirty
        If TypeOf ActiveControl Is IAEInputControl Then
            'Must take out CBool because Nothing = true ?!?
            If Not CType(ActiveControl, IAEInputControl).agxCommitChange Then
                glbError.ShowError()
                Return False
            End If
        End If

        ' False drops rows with a zero amount and no new payments before they are converted.
        MapToObjects(False)
        If Not MapToObjectsConvert() Then
            'Invalid fields, so set focus
            SetErrorFocus()
            glbError.ShowError()
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' ErrorRow is one-based: with five rows, ErrorRow 3 selects index 2 and then focuses the
    ''' detail field, while ErrorRow 0 or 6 leaves the rows alone. The empty Catch discards any
    ''' focus failure so that the error display after this call still runs.
    ''' </summary>
    Private Sub SetErrorFocus()
        Try
            Select Case glbError.ErrorField
                Case 768 'Reference
                    cboReference.Focus()

                Case 763 'Transaction date
                    txtTransactionDate.Focus()

                Case 776 'Name and address
                    ctxtNameAddress.Focus()

                Case 789 'Memo
                    txtMemo.Focus()
            End Select

            If glbError.ErrorRow - 1 >= 0 And glbError.ErrorRow - 1 <= mlstRows.Count - 1 Then
                mintCurrentRow = glbError.ErrorRow - 1
                DetailSetCurrentRow(True, True)

                Select Case glbError.ErrorField
                    Case 730 'Detail account
                        mtxtTdAccount.Focus()
                    Case 732 'Detail description
                        mtxtTdDescription.Focus()
                    Case 733 'Detail quantity
                        mctxtTdQuantity.Focus()
                    Case 735 'Detail amount
                        mctxtTdAmount.Focus()
                End Select
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when the error row exists, has an account, and that account gives an
    ''' inventory account. The error is then shown with custom buttons, and choosing the first one
    ''' opens an inventory adjustment for that account. Answering No still returns True, so the
    ''' caller does not show the error again.
    ''' </summary>
    Private Function HasInventoryError() As Boolean
        Dim frmInv As frmInventoryAdj
        Dim objAccount As clsGXAccounts
        Dim strMessage As String = String.Empty
        If glbError.ErrorRow - 1 >= 0 And glbError.ErrorRow - 1 <= mlstRows.Count - 1 Then
            mintCurrentRow = glbError.ErrorRow - 1
            DetailSetCurrentRow(True, True)
        Else
            Return False
        End If

        If mobjTd.Account Is Nothing Then Return False

        objAccount = mobjTd.Account.GetInventoryAccount

        If objAccount Is Nothing Then Return False

        Select Case utlMsg.ShowMessageCustom(glbError.ErrorMessage, utlMsg.GetString(501520436, "", "", ""), _
            utlMsg.MessageIcons.Error, utlMsg.GetString(1882883125, "", "", ""), utlMsg.GetString(2093118328, "", "", ""))

            Case 0 'Yes
                frmInv = New frmInventoryAdj
                frmInv.AEDialog = True
                frmInv.Account = objAccount
                ' If the adjustment form cannot initialize, its error is shown and False is
                ' returned, so the caller also shows the save error.
                If Not frmInv.InitializeForm() Then
                    glbError.ShowError()
                    Return False
                End If
                frmInv.ShowDialog()

            Case 1 'No

        End Select

        Return True
    End Function

    Private Sub FixDbNulls()
        ' Replaces database nulls with an empty string and zero so the header mapping reads usable
        ' values.
        If Me.ctxtNameAddress.ValueIsDbNull Then Me.ctxtNameAddress.Value = String.Empty
        If Me.ctxtAmount.ValueIsDbNull Then Me.ctxtAmount.Value = 0D
    End Sub

    Private Sub MapToObjects(Optional ByVal blnForMemorized As Boolean = False)
        Dim objDetail As clsGXMemorizedTransactionDetails
        Dim intCurrentRowCopy As Integer
        Dim intRecordId As Integer

        'Map to main table
        FixDbNulls()

        ' Each call rebuilds the header and list from scratch and discards the objects from the
        ' previous call.
        mobjHeader = New clsGXMemorizedTransactions
        mlstDetails = New List(Of clsGXMemorizedTransactionDetails)

        mobjHeader.TransactionType = cboTransactionType.AEValue
        mobjHeader.TransactionDate = txtTransactionDate.AEValue
        mobjHeader.Reference = cboReference.AEValue
        ' These three types take the bank account; every other type takes the contact.
        If cboTransactionType.AEValue = "W" Or _
            cboTransactionType.AEValue = "D" Or _
            cboTransactionType.AEValue = "B" Then

            mobjHeader.BankAccountID = mstrAccountID
        Else
            mobjHeader.ContactID = bizContact.AEValue
        End If
        ' The description is cut to 50 characters and the name and address to 240.
        mobjHeader.Description = utlCmn.TrimString(cboDescription.Text, 50)
        mobjHeader.ScreenEnteredWith = "EN"   'English
        mobjHeader.NameAndAddress = utlCmn.TrimString(ctxtNameAddress.Text, 240)
        mobjHeader.Memo = txtMemo.agxText
        mobjHeader.PSAContactID = bizContact.AEValue
        mobjHeader.Amount = ctxtAmount.Value
        mobjHeader.GSTRate = mdecGSTRate
        mobjHeader.PSTRate = mdecPSTRate
        mobjHeader.PSTBasis = mstrPSTBasis
        mobjHeader.PSTDetail = mstrPSTDetail
        mobjHeader.InternalNotes = mstrInternalNotes
        mobjHeader.Fitid = mstrFitid
        mobjHeader.WasAddedFromApp = mblnWasAddedFromApp
        ' Only counts when the checkbox is visible, so a hidden but checked box does not request
        ' printing.
        mobjHeader.PrintChecked = chkPrint.Visible AndAlso chkPrint.Checked

        'Map to details
        intCurrentRowCopy = mintCurrentRow
        intRecordId = 1
        For mintCurrentRow = 0 To mlstRows.Count - 1
            DetailSetCurrentRow(True, False)
            DetailFixDbNull()

            ' Rows with no account are skipped completely and do not use up a sort order.
            If mobjTd.Account IsNot Nothing Then
                objDetail = New clsGXMemorizedTransactionDetails

                ' The number goes up for every row that has an account, even one that is not
                ' added. Rows with amounts 10, 0 and 5 give SortOrder 1 and 3 when the call is not
                ' for a memorized copy.
                objDetail.SortOrder = intRecordId
                objDetail.TransactionDetailType = mccboTdTransType.AEValue
                'Record account/contact depending on control availability
                objDetail.AccountID = mobjTd.Account.AccountID
                If mobjTd.Contact IsNot Nothing Then
                    objDetail.ContactID = mobjTd.Contact.ContactID
                Else
                    If objDetail.TransactionDetailType = "4" Or objDetail.TransactionDetailType = "5" Then
                        objDetail.ContactID = bizContact.AEValue
                    End If
                End If
                objDetail.Description = mtxtTdDescription.Text
                objDetail.Quantity = mctxtTdQuantity.Value
                objDetail.Amount = mctxtTdAmount.Value
                objDetail.Total = mobjTd.ItemTotal
                objDetail.TaxCode = mcboTdTax.AEValue
                ' An empty tax code is stored as "U". The code comes from the combo, not from
                ' mobjTd.TaxCode, which may hold the converted "T" or "N".
                If objDetail.TaxCode = String.Empty Then
                    objDetail.TaxCode = "U"
                End If
                objDetail.GSTUsed = mobjTd.GSTUsed
                objDetail.GSTAmount = mctxtTdGST.Value
                objDetail.PSTUsed = mobjTd.PSTUsed
                objDetail.PSTAmount = mctxtTdPST.Value
                objDetail.AddPST = mobjTd.PSTChecked
                objDetail.GSTPrecise = mobjTd.GSTPrecise
                objDetail.PSTPrecise = mobjTd.PSTPrecise
                objDetail.TotalPrecise = mobjTd.TotalPrecise

                ' The capital asset is cloned, and the CCA schedule is copied only when a capital
                ' asset is present. Inventory details and payments below are assigned directly,
                ' not through Clone.
                If mobjTd.CapitalAsset IsNot Nothing Then
                    objDetail.CapitalAsset = mobjTd.CapitalAsset.Clone
                    objDetail.CapitalAssetID = mobjTd.CapitalAsset.CapitalAssetID
                    If mobjTd.CCASchedule IsNot Nothing Then
                        objDetail.CCASchedule101 = mobjTd.CCASchedule.Clone
                    End If
                End If

                objDetail.InventoryDetails = mobjTd.InventoryDetails
                objDetail.Payments = mobjTd.Payments

                ' Zero-amount rows are kept only for a memorized copy or when they carry new
                ' payments.
                If blnForMemorized Or objDetail.Amount <> 0 Or objDetail.HasNewPayments Then

                    'Shows that it's there so that the database records it.
                    mlstDetails.Add(objDetail)
                End If

                intRecordId += 1
            End If
        Next

        mintCurrentRow = intCurrentRowCopy
        DetailSetCurrentRow(True, False)
        ' Runs after the original row is restored.
        DetailEnableAddAllLines()
    End Sub

    Private Function MapToObjectsConvert() As Boolean
        Dim mgrConvert As mgrGXTransactionsProcess

        ' Clearing first means any error fields read after a failure come from this conversion.
        glbError.ClearError()

        mgrConvert = New mgrGXTransactionsProcess
        ' On failure mobjTransaction and the detail list keep whatever they held before.
        If Not mgrConvert.ProcessTransaction(mobjHeader, mlstDetails, mstrEditTransactionID) Then Return False

        mobjTransaction = mgrConvert.GetHeader
        mlstTransactionDetails = mgrConvert.GetDetails

        Return True
    End Function

#End Region

#Region " TD class "

    ''' <summary>
    ''' Holds one grid row's state behind the shared detail controls: linked account, contact and
    ''' capital asset, tax status, exact amounts, inventory details, payments, and the row's line
    ''' control. mcboTdTax_AEModified may store a converted code in TaxCode, such as "T" for "G".
    ''' </summary>
    Class clsTd
        Public RecId As Integer

        Public Account As clsGXAccounts
        Public Contact As clsGXContacts
        Public CapitalAsset As clsGXCapitalAssets
        Public CCASchedule As clsGXCCASchedule

        Public TaxCode As String            'Code, not system text
        Public GSTUsed As String            'The actual status
        Public PSTUsed As String            'The actual status of PST

        Public PSTChecked As Boolean        'Whether or not the PST is checked

        Public ItemTotal As Decimal
        Public GSTPrecise As Decimal
        Public PSTPrecise As Decimal
        Public TotalPrecise As Decimal

        Public InventoryDetails As clsGXInventoryDetails
        Public Payments As List(Of clsGXChargesAndPayments)

        Public usrLine As usrTransactionEditLine

    End Class

#End Region

#Region "Enumerations"

    ''' <summary>
    ''' Column positions start at 0, so iTd is 14.
    ''' </summary>
    Private Enum meTdCols
        iSelected = 0
        iTransType
        iAccount
        iDescription
        iQuantity
        iAmount
        iTax
        iGST
        iPST
        iTotal
        iEditLink
        iDeleteButton
        iAddButton
        iLine
        iTd
    End Enum

    ''' <summary>
    ''' Counts from 0, so eTransactionDetail is 1.
    ''' </summary>
    Private Enum eTransType
        eTransaction
        eTransactionDetail
    End Enum

#End Region

End Class
