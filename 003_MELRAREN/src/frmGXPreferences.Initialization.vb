Imports System.ComponentModel

Partial Friend Class frmGXPreferences
    Inherits frmBase
    Implements IAEForm

    Private WithEvents mfrmShowHide As frmShowHideFeatures

#Region "Construct, Initialize"
    ' Used for Overview tabs events routines
    Public Property FocusTab() As DevExpress.XtraTab.XtraTabPage
        Get
            Return mtabFocusTab
        End Get
        Set(value As DevExpress.XtraTab.XtraTabPage)
            mtabFocusTab = value
            ' The callers set it after InitializeForm, so the page is selected here as well.
            tabMain.SelectedTabPage = value
        End Set
    End Property

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            AESetupBase(Me)
            ' Events are hooked before the data is mapped, so loading values can set the dirty
            ' flag; the Shown handler clears it once loading is done.
            mobjDirtyHelper.CreateEvents(Me)

            SetControls()
            MaskSet()
            LoadDropdowns()
            ' GetData must come before MapToForm, which reads mobjPreferences.
            GetData()
            MapToForm()

            'Set the focus back to the original tab after Load
            If mtabFocusTab Is Nothing Then
                tabMain.SelectedTabPageIndex = 0
            Else
                tabMain.SelectedTabPage = mtabFocusTab
            End If
            SetCaptions()

            ' Runs after MapToForm, so read-only states apply to the loaded values.
            EnableYearEnd()

            AESetupResize()
        Catch ex As Exception
            ' Any failure during setup is reported and returns False instead of throwing to the
            ' caller.
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub EnableYearEnd()
        Select Case mgrGXSystemSettings.Settings().ApplicationMode
            ' Client modes leave every tab as the designer set it.
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet, mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
            Case mgrGXStatic.genmApplicationMode.Accountant
                ' In Accountant mode, the General and Features tabs stay editable and the Accounts
                ' tab is read-only.
                utlForm.SetReadOnly(tabGeneral, False)
                utlForm.SetReadOnly(tabAccounts, True)
                utlForm.SetReadOnly(tabFeatures, False)
        End Select
    End Sub

    Private Sub SetCaptions()
        ' The group caption depends on whether the business uses HST only.
        If mgrGXBusinessInformation.Settings().IsHSTOnly() Then
            grpGSTPSTOverride.Text = utlMsg.GetString(890227470, "", "", "")
        Else
            grpGSTPSTOverride.Text = utlMsg.GetString(-2068926183, "", "", "")
        End If

    End Sub

    Private Sub SetControls()
        picReportLogoLeft.BackColor = Color.White
        picReportLogoLeft.SizeMode = PictureBoxSizeMode.Zoom

        picReportLogoRight.BackColor = Color.White
        picReportLogoRight.SizeMode = PictureBoxSizeMode.Zoom


        rtfReportFooter.agxBorderStyle = BorderStyle.None
        rtfReportFooter.BackColor = Color.White
        rtfReportFooter.ReadOnly = True

        picInvoiceLogo.BackColor = Color.White
        picInvoiceLogo.SizeMode = PictureBoxSizeMode.Zoom

        picInvoiceTemplate.BackColor = Color.White
        picInvoiceTemplate.SizeMode = PictureBoxSizeMode.Zoom

        ' Greeting and both terms lines are limited to 100 characters each.
        txtInvoiceGreeting.agxMaxLength = 100
        txtInvoiceTerms1.agxMaxLength = 100
        txtInvoiceTerms2.agxMaxLength = 100

        ' Only user-postable bank and credit card accounts can be picked.
        bizChequingAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)

        ' Receivable pickers search customers, and payable pickers search suppliers.
        bizGSTReceivableContactID.AESetup(mgrGXStatic.genmContactType.Customer, False)
        bizGSTPayableContactID.AESetup(mgrGXStatic.genmContactType.Supplier, False)
        bizPSTReceivableContactID.AESetup(mgrGXStatic.genmContactType.Customer, False)
        bizPSTPayableContactID.AESetup(mgrGXStatic.genmContactType.Supplier, False)
        bizPOSCashContactID.AESetup(mgrGXStatic.genmContactType.Customer, False)
        bizPOSBankAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)

    End Sub

    ' When we show the form, enable it, add handlers and set the dirty bit to false
    Private Sub PreferencesSetup_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The features form sits in its tab as a form (TopLevel False), so Mono's modal loop disables
        ' it with the windows behind when Preferences is shown as a dialog.
        mfrmShowHide.Enabled = True
        Enable()

        ' Added only once the form is shown, so setting the checkboxes in MapToForm does not call
        ' Enable; Enable is called once explicitly just above.
        AddHandlers()
        ' Cleared last, after Enable and AddHandlers, so nothing done while setting up the form
        ' counts as an unsaved change.
        mobjDirtyHelper.IsDirty = False
    End Sub

    Private Sub SpecialCheckboxesCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        Enable()
    End Sub

    Private Sub PreferencesSetup_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Run through the dirty helper type routine
        If mobjDirtyHelper.IsDirty Then
            BringToFront()
            Dim YesNoCancel As DialogResult = utlMsg.ShowSaveConfirmation()
            ' Cancel keeps the form open, No closes without saving, and Yes saves first.
            Select Case YesNoCancel
                Case DialogResult.Cancel
                    e.Cancel = True
                Case DialogResult.Yes
                    If Not Save() Then
                        ' A failed save keeps the form open so the changes are not lost.
                        e.Cancel = True
                        Exit Sub
                    End If
            End Select
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If Save() Then
            ' Closing still runs here and prompts again only if the dirty flag is still set.
            Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing still runs after this, so unsaved changes still bring up the save prompt.
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub AddHandlers()
        AddHandler chkUsePassword.CheckedChanged, AddressOf SpecialCheckboxesCheckedChanged
        AddHandler chkStatementPrintMessage.CheckedChanged, AddressOf SpecialCheckboxesCheckedChanged
    End Sub

    Private Sub MaskSet()
        ' Password and confirmation are both limited to 8 characters.
        utlForm.FormatC1TextPlain(ctxtPassword, 8)
        utlForm.FormatC1TextPlain(ctxtConfirmPassword, 8)

        ' Copies to print and backup reminder days both use the range 1 to 100.
        utlC1.NumberFmt(ctxtInvoiceCopiesToPrint, 3, 0, 1D, 100D)
        utlC1.NumberFmt(ctxtBackupReminderDays, 3, 0, 1D, 100D)
        ' The 8 here matches the eight digits of the 99999999 upper bound.
        utlC1.NumberFmt(ctxtInvoiceNextNumber, 8, 0, 1D, 99999999D)

        ' Each of the three statement message lines holds up to 78 characters.
        utlForm.FormatC1TextPlain(ctxtStatementMessage1, 78)
        utlForm.FormatC1TextPlain(ctxtStatementMessage2, 78)
        utlForm.FormatC1TextPlain(ctxtStatementMessage3, 78)
        utlForm.FormatC1TextPositiveNumber(ctxtStatementCopiesToPrint, 2)
    End Sub

    Private Sub LoadDropdowns()
        cboCaisProvince.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.Province))
        LoadDropdownChequeTemplate()

        cboDefaultDate.AESetup(mgrGXStatic.StIList(mgrGXStatic.genmIStatic.DefaultDate))

        ' The printer list is fetched separately for each of the three dropdowns.
        cboChequePrinterName.AESetup(utlLocal.GetPrintersAsListItems())
        cboStatementPrinterName.AESetup(utlLocal.GetPrintersAsListItems())
        cboInvoicePrinterName.AESetup(utlLocal.GetPrintersAsListItems())

        cboInvoiceDateFormat.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.InvoiceDateFormat))
    End Sub

    ' Need to Set up cboChequeTemplate in a special way due to special formatting
    ' in the dropdown.
    ' Otherwise normal Dropdown behaviour will override the value selected, this
    ' is because we're using a display text of "one" and an underlying value
    ' of "two".
    ' Whenever we attempt a .AESetup of the dropdown, the underlying behaviour 
    ' detects "two" as an underlying value and verifies with the list values
    ' which have "one" as caption, "two" as underlyings. Since we are using
    ' "1:one" as the ListItemStrings
    Private Sub LoadDropdownChequeTemplate()
        ' Static locals here are kept per form instance, so this initializer runs only on the
        ' first call; later calls restore the value captured then, not the current selection.
        Static strOriginalChequeTemplate As String = cboChequeTemplate.AEValue
        cboChequeTemplate.AESetup(mgrGXChequeTemplate.GetTemplatesAsListItems(), True)
        ' Runs after AESetup because reloading the list resets the selected value.
        cboChequeTemplate.AETrySet(strOriginalChequeTemplate)
    End Sub

    Private Sub GetData()
        ' The form edits the object returned by Clone rather than the one held by Settings().
        mobjPreferences = mgrGXPreferences.Settings().Clone()
    End Sub

#End Region


End Class
