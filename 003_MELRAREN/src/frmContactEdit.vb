' Edits one contact record in a dialog, either creating a new contact or loading an existing one
' by its identifier. InitializeForm must run first: it sets captions and field limits, fills the
' combos, then either applies defaults or copies the stored contact and its balances into the
' controls, clears the dirty flag and may lock the form read-only. Saving copies the controls back
' into the same contact object and inserts or updates it according to the edit mode fixed at
' initialization. It then clears the dirty flag and broadcasts a contacts-modified message.
' Closing with unsaved changes prompts to save, and the name fields keep the cheque display name
' in step except while mapping.
Imports System.ComponentModel

Friend Class frmContactEdit
    Inherits MELRAREN.frmBase
    Implements MELRAREN.IAEForm

#Region "Declarations"
    ''' <summary>
    ''' The contact being edited, created empty in new mode or fetched in edit mode; MapFromForm
    ''' writes into this same object before insert or update, and the Contact property hands it to
    ''' callers.
    ''' </summary>
    Private mobjContact As clsGXContacts
    ''' <summary>
    ''' Set once in InitializeForm; it chooses insert or update in SaveData, picks the caption and
    ''' decides whether the read-only lock can apply.
    ''' </summary>
    Private mintEditMode As glbConstants.genmEditMode

    'Dirty Helper
    Private mobjDirtyHelper As New DirtyHelperNew

    'Resize support
    Private mintOrigHeight As Integer = 0
    Private mintOrigWidth As Integer = 0

    'Set when we are refreshing the GUI and repainting data fields
    Private mblnMapping As Boolean = False
#End Region

#Region "Public Methods and Properties"
    ''' <summary>
    ''' After a successful save this holds the values MapFromForm wrote, so a caller can read the
    ''' saved contact once the dialog closes.
    ''' </summary>
    ReadOnly Property Contact() As clsGXContacts
        Get
            Return mobjContact
        End Get
    End Property

    ''' <summary>
    ''' Interface entry point; passing an empty id selects new-contact mode.
    ''' </summary>
    Public Overloads Function InitializeForm() As Boolean Implements MELRAREN.IAEForm.InitializeForm
        Return InitializeForm("")
    End Function

    ''' <summary>
    ''' Any exception is recorded through glbError.SetError and turns the result into False.
    ''' LoadCombos runs before SetDefaults or MapToForm so the province and language lists exist
    ''' when their values are assigned. Dirty tracking is hooked up before the fields are filled,
    ''' which is why IsDirty is reset afterwards to discard the changes made by loading.
    ''' </summary>
    Public Overloads Function InitializeForm(ByVal strContactId As String) As Boolean
        Try
            AESetupBase(Me)

            'Setup our dirty helper to track changed data
            mobjDirtyHelper.CreateEvents(Me)

            SetGuiStrings()
            SetControls()
            LoadCombos()

            ' An empty id gives a fresh contact with defaults; any other id fetches the stored
            ' contact and maps it into the controls.
            If strContactId = String.Empty Then
                mintEditMode = glbConstants.genmEditMode.intNew
                mobjContact = New clsGXContacts
                SetDefaults()
            Else
                mintEditMode = glbConstants.genmEditMode.intEdit
                mobjContact = mgrGXContacts.GetContact(strContactId)
                MapToForm()
            End If

            ' SetCaption reads mintEditMode, so it has to follow the branch that sets it.
            SetCaption()

            'Set our dirty helper to track changed data
            mobjDirtyHelper.IsDirty = False

            'Disable all form controls if we are in YE.
            'We do this here to cancel out any changes done in other subs
            EnableYearEnd()

        Catch Ex As System.Exception
            glbError.SetError(Ex)
            Return False

        End Try

        Return True
    End Function
#End Region

#Region "Private Methods and Functions"
    ''' <summary>
    ''' Only edit mode can be locked, so new contacts are never read-only. In
    ''' ClientDividingDateIsSet or Accountant mode every control is made read-only and then Cancel
    ''' is re-enabled so the user can still close the form. ClientDividingDateIsNotSet and any other
    ''' mode leave it editable.
    ''' </summary>
    Private Sub EnableYearEnd()
        'Disable all form controls if we are in YE.

        If mintEditMode = glbConstants.genmEditMode.intEdit Then
            Select Case mgrGXSystemSettings.Settings.ApplicationMode
                Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet

                Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet, mgrGXStatic.genmApplicationMode.Accountant
                    utlForm.SetReadOnly(Me, True)

                    'Allow Cancel button for YE mode
                    Me.btnCancel.Enabled = True

            End Select
        End If
    End Sub

    ''' <summary>
    ''' Puts the cursor in the company name field when the form first appears.
    ''' </summary>
    Private Sub frmContactEdit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        'We are using the Shown event because Setfocus does not work reliably in the Activate event.
        Me.txtCompanyName.Focus()
    End Sub

    ''' <summary>
    ''' Fetches localized text by numeric id. The AR and AP balance labels share one id, as do the
    ''' two last-payment labels, so each pair always shows the same caption.
    ''' </summary>
    Private Sub SetGuiStrings()
        Me.btnCancel.Text = utlMsg.GetString(-1246054227)
        Me.btnSave.Text = utlMsg.GetString(-1752321404)

        Me.chkIsActiveCustomer.Text = utlMsg.GetString(-1629392931)
        Me.chkIsActivePersonal.Text = utlMsg.GetString(-323779299)
        Me.chkIsActiveSupplier.Text = utlMsg.GetString(1777182573)

        Me.grpActivity.agxText = utlMsg.GetString(1336180863)
        Me.grpLists.agxText = utlMsg.GetString(-1296375737)
        Me.grpNotes.agxText = utlMsg.GetString(1943457125)
        Me.grpNameAddress.agxText = utlMsg.GetString(1269123631)
        Me.grpTransactionDefaults.agxText = utlMsg.GetString(1883159980)

        Me.lblAddress1.agxText = utlMsg.GetString(-844878104)

        Me.lblAddress2.agxText = utlMsg.GetString(-1248162631)

        Me.lblARBalanceLabel.agxText = utlMsg.GetString(962168441)
        Me.lblAPBalanceLabel.agxText = utlMsg.GetString(962168441)

        Me.lblCellNumber.agxText = utlMsg.GetString(-1301486710)

        Me.lblCity.agxText = utlMsg.GetString(-670661344)

        Me.lblCompanyName.agxText = utlMsg.GetString(-1597104815)

        Me.lblContactName.agxText = utlMsg.GetString(1562518738)

        Me.lblCreditLimit.agxText = utlMsg.GetString(1210486665)

        Me.lblEMail.agxText = utlMsg.GetString(1123705361)

        Me.lblFaxNumber.agxText = utlMsg.GetString(-996901135)

        Me.lblFirstName.agxText = utlMsg.GetString(-1598750268)

        Me.lblLastName.agxText = utlMsg.GetString(1154939044)

        Me.lblARLastPayment.agxText = utlMsg.GetString(-1839073107)
        Me.lblAPLastPayment.agxText = utlMsg.GetString(-1839073107)

        Me.lblLastReceivablesStatementDateLabel.agxText = utlMsg.GetString(-1360384539)

        Me.lblPhoneNumber.agxText = utlMsg.GetString(-1720189416)

        Me.lblPostalCode.agxText = utlMsg.GetString(-2108206575)

        Me.lblProvince.agxText = utlMsg.GetString(663831015)

        Me.lblChequeDisplayName.agxText = utlMsg.GetString(1149083823)

        Me.lblAccountsReceivable.agxText = utlMsg.GetString(-468182289)
        Me.lblAccountsPayable.agxText = utlMsg.GetString(-1696099207)

        Me.lblDefaultIncomeAccountIDLabel.agxText = utlMsg.GetString(1273834731)

        Me.lblDefaultExpenseAccountIDLabel.agxText = utlMsg.GetString(1955583948)


        Me.lblLanguage.agxText = utlMsg.GetString(-1580036861)

        Me.lblAPCreditNoteLabel.agxText = utlMsg.GetString(112622019)

        Me.lblAPUnpaidChargesLabel.Text = utlMsg.GetString(-1447600678)

    End Sub

    ''' <summary>
    ''' The title depends only on the edit mode, giving one caption for new contacts and another for
    ''' existing ones.
    ''' </summary>
    Private Sub SetCaption()
        If mintEditMode = glbConstants.genmEditMode.intNew Then
            Me.Text = utlMsg.GetString(1236813644)
        Else
            Me.Text = utlMsg.GetString(1915015611)
        End If
    End Sub

    ''' <summary>
    ''' A new contact starts active as customer, personal and supplier. Balances show a zero
    ''' currency amount and dates stay blank because there is no history yet. Province comes from
    ''' the business settings and language from glbCulture.DbLanguage.
    ''' </summary>
    Private Sub SetDefaults()
        Me.txtCompanyName.agxText = String.Empty

        Me.chkIsActiveCustomer.AEValue = True
        Me.chkIsActivePersonal.AEValue = True
        Me.chkIsActiveSupplier.AEValue = True

        Me.lblLastReceivablesStatementDate.Text = String.Empty
        Me.lblARLastPaymentDate.Text = String.Empty
        Me.lblARLastPaymentAmount.Text = FormatCurrency(0, -1)
        Me.lblARBalance.Text = FormatCurrency(0, -1)

        Me.lblAPLastPaymentDate.Text = String.Empty
        Me.lblAPLastPaymentAmount.Text = FormatCurrency(0, -1)
        Me.lblAPBalance.Text = Format(0, "c")
        Me.lblAPCreditNote.Text = Format(0, "c")
        Me.lblAPUnpaidCharges.Text = Format(0, "c")

        Me.cboProvince.AEValue = mgrGXBusinessInformation.Settings.Province

        Me.cboLanguage.AEValue = glbCulture.DbLanguage

    End Sub

    ''' <summary>
    ''' Bolds the two section headers and caps text lengths, for example 30 characters for each name
    ''' and 1000 for notes. Account pickers are limited to user-postable expense or income accounts.
    ''' </summary>
    Private Sub SetControls()
        Me.lblAccountsReceivable.Font = New Font(Me.lblAccountsReceivable.Font.FontFamily, Me.lblAccountsReceivable.Font.Size, FontStyle.Bold)
        Me.lblAccountsPayable.Font = New Font(Me.lblAccountsPayable.Font.FontFamily, Me.lblAccountsPayable.Font.Size, FontStyle.Bold)

        Me.txtFirstName.agxMaxLength = 30
        Me.txtLastName.agxMaxLength = 30
        Me.txtCompanyName.agxMaxLength = 60
        Me.txtChequeDisplayName.agxMaxLength = 100
        Me.txtAddress1.agxMaxLength = 50
        Me.txtAddress2.agxMaxLength = 50
        Me.txtCity.agxMaxLength = 50
        Me.txtPostalCode.agxMaxLength = 16
        Me.txtEMail.agxMaxLength = 255
        Me.txtContactName.agxMaxLength = 50
        Me.txtNotes.agxMaxLength = 1000

        'Setup for fixed  decimal amount
        Me.txtCreditLimit.agxNumberFmtCurrency(0@, 99999999.99@, False)

        Me.bizDefaultExpenseAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense)
        Me.bizDefaultIncomeAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableIncome)

    End Sub

    ''' <summary>
    ''' Both lists come from mgrGXStatic.StSList with no extra dropdown options.
    ''' </summary>
    Private Sub LoadCombos()
        Me.cboProvince.AESetup(50, mgrGXStatic.StSList(mgrGXStatic.genmSStatic.Province, mgrGXStatic.genmDropDownOptions.NoOptions, True))
        Me.cboLanguage.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.Language, mgrGXStatic.genmDropDownOptions.NoOptions, True))
    End Sub

    ''' <summary>
    ''' mblnMapping stays True while fields are filled, so the name text-changed handlers skip
    ''' SetNames. Without it, loading the names would overwrite the stored cheque display name with
    ''' one built from company or person names.
    ''' </summary>
    Private Sub MapToForm()
        mblnMapping = True

        Me.txtFirstName.agxText = mobjContact.FirstName
        Me.txtLastName.agxText = mobjContact.LastName
        Me.txtCompanyName.agxText = mobjContact.CompanyName
        Me.txtChequeDisplayName.agxText = mobjContact.ChequeDisplayName
        Me.txtAddress1.agxText = mobjContact.Address1
        Me.txtAddress2.agxText = mobjContact.Address2
        Me.txtCity.agxText = mobjContact.City
        Me.cboProvince.AEValue = mobjContact.Province
        Me.txtPostalCode.agxText = mobjContact.PostalCode
        Me.txtEMail.agxText = mobjContact.EMail
        Me.txtContactName.agxText = mobjContact.ContactName
        Me.txtNotes.agxText = mobjContact.Notes
        Me.txtCreditLimit.agxValue = mobjContact.CreditLimit
        Me.chkIsActiveCustomer.AEValue = mobjContact.IsActiveCustomer
        Me.chkIsActivePersonal.AEValue = mobjContact.IsActivePersonal
        Me.chkIsActiveSupplier.AEValue = mobjContact.IsActiveSupplier
        Me.lblLastReceivablesStatementDate.Text = utlCmn.DateText(mobjContact.LastReceivablesStatementDate)
        Me.txtPhoneNumber.agxValue = mobjContact.PhoneNumber
        Me.txtFaxNumber.agxValue = mobjContact.FaxNumber
        Me.txtCellPhoneNumber.agxValue = mobjContact.CellPhoneNumber

        'Transaction Defaults
        Me.cboLanguage.AEValue = mobjContact.Language

        Me.bizDefaultExpenseAccountID.AEValue = mobjContact.DefaultExpenseAccountID

        Me.bizDefaultIncomeAccountID.AEValue = mobjContact.DefaultIncomeAccountID

        ' Balances come from a separate lookup keyed by ContactID rather than from the contact
        ' object; they are display-only and never saved back.
        Dim lobjBalance As clsGXContactBalance = mgrGXBalances.GetContactBalance(mobjContact.ContactID)

        Me.lblARBalance.Text = FormatCurrency(lobjBalance.ReceivableBalance, -1)
        Me.lblARLastPaymentAmount.Text = FormatCurrency(lobjBalance.LastReceivablePaymentAmount)
        Me.lblARLastPaymentDate.Text = utlCmn.DateText(lobjBalance.LastReceivablePaymentDate)

        Me.lblAPLastPaymentAmount.Text = FormatCurrency(lobjBalance.LastPayablePaymentAmount)
        Me.lblAPLastPaymentDate.Text = utlCmn.DateText(lobjBalance.LastPayablePaymentDate)
        Me.lblAPUnpaidCharges.Text = FormatCurrency(lobjBalance.PayableBalance)
        Me.lblAPCreditNote.Text = FormatCurrency(lobjBalance.PayableCreditNotes)
        ' The AP balance label shows the balance including credit notes, while unpaid charges
        ' shows PayableBalance without them.
        Me.lblAPBalance.Text = FormatCurrency(lobjBalance.PayableBalanceIncludingCredits)


        mblnMapping = False
    End Sub

    ''' <summary>
    ''' Reverses MapToForm for the editable fields only. Balances and the statement date are not
    ''' written back, and ContactID is untouched, so an update relies on the id already held from
    ''' GetContact.
    ''' </summary>
    Private Sub MapFromForm()
        mobjContact.FirstName = Me.txtFirstName.agxText
        mobjContact.LastName = Me.txtLastName.agxText
        mobjContact.CompanyName = Me.txtCompanyName.agxText
        mobjContact.ChequeDisplayName = Me.txtChequeDisplayName.agxText
        mobjContact.Address1 = Me.txtAddress1.agxText
        mobjContact.Address2 = Me.txtAddress2.agxText
        mobjContact.City = Me.txtCity.agxText
        mobjContact.Province = Me.cboProvince.AEValue
        mobjContact.PostalCode = Me.txtPostalCode.agxText
        mobjContact.EMail = Me.txtEMail.agxText
        mobjContact.ContactName = Me.txtContactName.agxText
        mobjContact.Notes = Me.txtNotes.agxText
        mobjContact.CreditLimit = Me.txtCreditLimit.agxValue
        mobjContact.IsActiveCustomer = Me.chkIsActiveCustomer.AEValue
        mobjContact.IsActivePersonal = Me.chkIsActivePersonal.AEValue
        mobjContact.IsActiveSupplier = Me.chkIsActiveSupplier.AEValue
        mobjContact.PhoneNumber = Me.txtPhoneNumber.agxValue
        mobjContact.FaxNumber = Me.txtFaxNumber.agxValue
        mobjContact.CellPhoneNumber = Me.txtCellPhoneNumber.agxValue
        mobjContact.Language = Me.cboLanguage.AEValue
        mobjContact.DefaultExpenseAccountID = Me.bizDefaultExpenseAccountID.AEValue
        mobjContact.DefaultIncomeAccountID = Me.bizDefaultIncomeAccountID.AEValue

    End Sub

    ''' <summary>
    ''' Rebuilds the cheque display name on each name edit, replacing any value typed there. A
    ''' non-empty company name wins, for example company "North Supply" gives "North Supply"
    ''' whatever the person names are. With no company, first name Sam and last name Reed give "Sam
    ''' Reed".
    ''' </summary>
    Private Sub SetNames()
        If Me.txtCompanyName.agxLength > 0 Then
            Me.txtChequeDisplayName.agxText = Me.txtCompanyName.agxText
        Else
            ' Both person names are required; if only one is filled the cheque name is cleared.
            If Me.txtLastName.agxLength > 0 And Me.txtFirstName.agxLength > 0 Then
                Me.txtChequeDisplayName.agxText = Me.txtFirstName.agxText & " " & Me.txtLastName.agxText
            Else
                Me.txtChequeDisplayName.agxText = String.Empty
            End If
        End If

    End Sub

    ''' <summary>
    ''' Empties both the visible text and the Tag, so the label keeps no leftover value.
    ''' </summary>
    Private Sub ClearAccount(ByVal lbl As agxLabel)
        lbl.agxText = String.Empty
        lbl.Tag = Nothing
    End Sub

    ''' <summary>
    ''' The focused input control may still hold an uncommitted edit, so it is committed first; if
    ''' that fails, the error is shown and nothing is saved. On an insert or update failure the
    ''' error is shown, focus moves to the field named by glbError and False is returned with the
    ''' dirty flag still set, so closing will prompt again.
    ''' </summary>
    Private Function SaveData() As Boolean
        If TypeOf Me.ActiveControl Is IAEInputControl Then
            If Not CType(Me.ActiveControl, IAEInputControl).agxCommitChange() Then
                glbError.ShowError()
                Return False
            End If
        End If

        MapFromForm()

        ' Any mode other than new is saved as an update of the existing record.
        Select Case mintEditMode

            Case glbConstants.genmEditMode.intNew
                If mgrGXContacts.InsertContact(mobjContact) Then
                Else
                    glbError.ShowError()
                    SetErrorFocus()
                    Return False
                End If

            Case Else
                If mgrGXContacts.UpdateContact(mobjContact) Then
                Else
                    glbError.ShowError()
                    SetErrorFocus()
                    Return False
                End If

        End Select

        'Set our dirty helper to track changed data
        mobjDirtyHelper.IsDirty = False

        'Notify any observers that the data has been saved
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iContactsModified)

        ' Reached only after a successful insert or update, with the dirty flag cleared and
        ' observers notified.
        Return True
    End Function

    ''' <summary>
    ''' Maps glbError.ErrorField codes to controls: 273 focuses first name, 276 the cheque display
    ''' name and 288 the credit limit. Any other code leaves focus where it is. Exceptions from
    ''' Focus are swallowed so the error message already shown stays the only feedback.
    ''' </summary>
    Private Sub SetErrorFocus()
        Try
            Select Case glbError.ErrorField

                Case 273
                    Me.txtFirstName.Focus()

                Case 276
                    Me.txtChequeDisplayName.Focus()

                Case 288
                    Me.txtCreditLimit.Focus()

            End Select
        Catch
        End Try

    End Sub
#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Prompts only when data is dirty. Cancel keeps the form open. Yes saves and keeps the form
    ''' open if the save fails. Any other answer lets it close without saving. After btnSave
    ''' succeeds IsDirty is already False, so no prompt appears.
    ''' </summary>
    Private Sub CardEdit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim lintRC As DialogResult

        If Me.mobjDirtyHelper.IsDirty = True Then

            ' Raises the form so the confirmation appears over it rather than behind another
            ' window.
            Me.BringToFront()

            lintRC = utlMsg.ShowSaveConfirmation()

            If lintRC = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True

            ElseIf lintRC = Windows.Forms.DialogResult.Yes Then
                If SaveData() = False Then
                    e.Cancel = True
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Closes with OK only after a successful save; on failure the form stays open with focus on
    ''' the bad field.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SaveData() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Close raises the Closing handler, so dirty data still triggers the save prompt even though
    ''' the result is set to Cancel.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each name handler rebuilds the cheque display name on user edits but is skipped while
    ''' MapToForm fills the fields.
    ''' </summary>
    Private Sub txtLastName_agxTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.agxTextChanged
        If Not mblnMapping Then
            SetNames()
        End If
    End Sub

    Private Sub txtFirstName_agxTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.agxTextChanged
        If Not mblnMapping Then
            SetNames()
        End If
    End Sub

    Private Sub txtCompanyName_agxTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.agxTextChanged
        If Not mblnMapping Then
            SetNames()
        End If
    End Sub

    ''' <summary>
    ''' Runs on Validated, when the cheque display name loses focus after validation. If the user
    ''' left it empty, it is refilled from the company or person names. A non-empty typed value is
    ''' kept until a name field changes.
    ''' </summary>
    Private Sub txtChequeDisplayName_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChequeDisplayName.Validated

        'If changing the first or last name does not set cheque name (i.e. it already has a value), then
        'trigger the lost-focus on the first or last name in order to set cheque name
        If Not mblnMapping And Me.txtChequeDisplayName.agxLength = 0 Then
            SetNames()
        End If

    End Sub
#End Region

End Class
