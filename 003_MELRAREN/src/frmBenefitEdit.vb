''' <summary>
''' Dialog for creating or editing one benefit record: Form_Load picks new or edit mode depending on
''' whether a caller supplied a benefit through BenefitsData, then fills the controls either from
''' defaults or from that object. While mblnLoading is True the checkbox handlers do nothing, so the
''' fill code calls the enable routines itself. Saving runs through SaveData, which copies the
''' controls back into the shared benefit object with MapFromForm and inserts or updates it
''' according to the mode. A dirty-tracking helper, cleared once the form is shown and after each
''' successful save, decides whether closing asks to save.
''' </summary>
Friend Class frmBenefitEdit
    Inherits frmBase

    Private mobjBenefit As clsGXBenefits
    Private mstrBenefitID As String = String.Empty
    Private mintEditMode As glbConstants.genmEditMode
    Private mblnLoading As Boolean = True
    Private mobjDirtyHelper As New DirtyHelperNew
    
    ''' <summary>
    ''' Set this before the form loads to edit an existing benefit; if it is still Nothing at load
    ''' time the form creates a new benefit and runs in new mode.
    ''' </summary>
    Property BenefitsData() As clsGXBenefits
        Get
            BenefitsData = mobjBenefit
        End Get
        Set(ByVal Value As clsGXBenefits)
            mobjBenefit = Value
        End Set
    End Property

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)
        mobjDirtyHelper.CreateEvents(Me)
        SetControls()
        cboT4BoxNo.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.BenefitT4))

        cboRL1.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.BenefitsRL1))

        ' Set Control limits
        MaskSet()

        ' The edit mode chosen here is fixed for the form's lifetime and later decides whether
        ' SaveData inserts or updates.
        If mobjBenefit Is Nothing Then
            mintEditMode = glbConstants.genmEditMode.intNew
            mobjBenefit = New clsGXBenefits
            SetDefaults()
        Else
            mintEditMode = glbConstants.genmEditMode.intEdit
            MapToForm()
        End If
        mblnLoading = False
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' Filling the controls during load marks the helper dirty, so the flag is reset once the
        ' form is visible; otherwise closing an untouched form would prompt to save.
        mobjDirtyHelper.IsDirty = False

    End Sub

    Private Sub SetControls()
        bizExpenseAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)

    End Sub

    Private Sub SetDefaults()

        ctxtName.Value = String.Empty
        chkTaxable.Checked = True
        cboT4BoxNo.AEValue = ""
        cboRL1.AEValue = ""
        chkIsActive.AEValue = True

    End Sub
    Private Sub MapToForm()

        ctxtName.Value = mobjBenefit.Description
        chkTaxable.Checked = mobjBenefit.IsTaxable
        ' EnableTaxable clears both box selections and overwrites the HSF and WCB checks, so it
        ' must run before the stored box, HSF and WCB values are assigned below.
        Call EnableTaxable()
        cboT4BoxNo.AEValue = mobjBenefit.T4Box
        cboRL1.AEValue = mobjBenefit.RL1Box
        chkCashBenefit.Checked = mobjBenefit.ExpenseAccountID <> ""
        ' EnableCash clears the expense account, so it must run before the stored account is
        ' assigned.
        Call EnableCash()
        If mobjBenefit.ExpenseAccountID <> "" Then chkCashBenefit.Checked = True
        bizExpenseAccountID.AEValue = mobjBenefit.ExpenseAccountID
        chkHSF.Checked = mobjBenefit.HSF
        chkWCB.Checked = mobjBenefit.WCB
        chkIsActive.AEValue = mobjBenefit.IsActive
        chkIncludeOnROEEarnings.AEValue = mobjBenefit.IncludeOnROEEarnings

    End Sub

    ''' <summary>
    ''' Switching Taxable resets both box selections and sets HSF and WCB to match it; for example,
    ''' unchecking Taxable disables and unchecks both, and checking it again checks both.
    ''' </summary>
    Private Sub EnableTaxable()

        Dim bEnable As Boolean = chkTaxable.Checked
        lblT4.Enabled = bEnable
        cboT4BoxNo.Enabled = bEnable
        cboT4BoxNo.AEValue = String.Empty
        lblRL1.Enabled = bEnable
        cboRL1.Enabled = bEnable
        cboRL1.AEValue = String.Empty
        chkHSF.Enabled = bEnable
        chkHSF.Checked = bEnable
        chkWCB.Enabled = bEnable
        chkWCB.Checked = bEnable

    End Sub

    ''' <summary>
    ''' The account is cleared on every toggle, so turning the cash option off and back on loses the
    ''' previously chosen account.
    ''' </summary>
    Private Sub EnableCash()
        Dim bEnable As Boolean = chkCashBenefit.Checked
        pnlExpenseAccount.Enabled = bEnable
        bizExpenseAccountID.AEValue = String.Empty

    End Sub

    Sub MapFromForm()

        mobjBenefit.Description = CStr(ctxtName.Value)
        ' For a non-taxable benefit the tax fields are forced to empty or False whatever the
        ' disabled controls still hold.
        If chkTaxable.Checked = True Then
            mobjBenefit.IsTaxable = True
            mobjBenefit.HSF = chkHSF.Checked
            mobjBenefit.WCB = chkWCB.Checked
            mobjBenefit.T4Box = cboT4BoxNo.AEValue
            mobjBenefit.RL1Box = cboRL1.AEValue
        Else
            mobjBenefit.IsTaxable = False
            mobjBenefit.HSF = False
            mobjBenefit.WCB = False
            mobjBenefit.T4Box = String.Empty
            mobjBenefit.RL1Box = String.Empty
        End If
        ' The account is copied whatever the cash checkbox shows; the cash flag itself is passed
        ' separately to the insert and update calls.
        mobjBenefit.ExpenseAccountID = bizExpenseAccountID.AEValue
        mobjBenefit.IsActive = chkIsActive.AEValue
        mobjBenefit.IncludeOnROEEarnings = chkIncludeOnROEEarnings.AEValue
    End Sub

    Private Sub MaskSet()
        utlForm.FormatC1TextPlain(ctxtName, 50)
    End Sub

    Private Sub chkTaxable_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTaxable.AEModified
        ' Ignored during load because MapToForm and SetDefaults set these checkboxes and call the
        ' enable routines in their own order.
        If mblnLoading = True Then
            Exit Sub
        End If

        Call EnableTaxable()

    End Sub

    Private Sub chkCashBenefit_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCashBenefit.AEModified
        If mblnLoading = True Then
            Exit Sub
        End If

        Call EnableCash()

    End Sub

    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        chkWCB.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings().Province)
        chkIsActive.Text = utlMsg.GetString(-1493646792, "", "", "")
        chkIncludeOnROEEarnings.Text = utlMsg.GetString(505008876, "", "", "")
        lblT4.Text = utlMsg.GetString(131789352, "", "", "")
        lblRL1.Text = utlMsg.GetString(-1286562887, "", "", "")


        If prxLanguage.IsEnglish() = False Then
            lblBenefitName.Text = "Nom de l'avantage social :"
            chkHSF.Text = "FSS"
            chkCashBenefit.Text = "Avantage social pécuniaire"
            lblExpenseAccountID.Text = "Compte de dépenses :"
            chkTaxable.Text = "Imposable"
            lblT4.Text = "Tous les avantages sociaux sont inclus dans la case 14. Sélectionnez une autre case pour y inclure cet avantage social."
            lblRL1.Text = "Tous les avantages sociaux sont automatiquement inclus dans la case A. Sélectionner une autre case pour y inclure ce type de paye."
            btnSave.Text = "&Enregistrer"
            btnCancel.Text = "A&nnuler"
        End If
    End Sub
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SaveData() Then
            DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub


    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.FormClosing

        ' A close caused by the MDI parent closing is always refused by this form, whatever its
        ' dirty state.
        If DirectCast(e, FormClosingEventArgs).CloseReason = CloseReason.MdiFormClosing Then
            e.Cancel = True
            Exit Sub
        End If

        Dim vntResponse As DialogResult
       
        ' Cancel keeps the form open, Yes saves and keeps it open only if the save fails, and any
        ' other answer closes without saving.
        If mobjDirtyHelper.IsDirty Then
            BringToFront()
            vntResponse = utlMsg.ShowSaveConfirmation()
            If vntResponse = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            Else
                If vntResponse = Windows.Forms.DialogResult.Yes Then
                    If SaveData() = False Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
       
    End Sub
    
   
    Private Function SaveData() As Boolean

        ' The focused input control may still hold an uncommitted edit, so it is committed first;
        ' if that fails the save stops before anything is mapped.
        If TypeOf ActiveControl Is IAEInputControl Then
            If Not DirectCast(ActiveControl, IAEInputControl).agxCommitChange Then
                Call glbError.ShowError()
                Return False
            End If
        End If

        MapFromForm()

        With mobjBenefit
            Select Case mintEditMode
                Case glbConstants.genmEditMode.intNew
                    ' The cash checkbox is passed along with the benefit so the insert and update
                    ' calls receive it directly.
                    If Not mgrGXBenefits.InsertBenefit(mobjBenefit, chkCashBenefit.Checked) Then

                        Call glbError.ShowError()
                        SetErrorFocus()
                        Return False

                    End If
                Case Else

                    If Not mgrGXBenefits.UpdateBenefit(mobjBenefit, chkCashBenefit.Checked) Then

                        Call glbError.ShowError()
                        SetErrorFocus()
                        Return False

                    End If

            End Select
        End With

        ' Clearing the flag after a successful save stops the closing prompt from asking again.
        mobjDirtyHelper.IsDirty = False
        Return True

    End Function
  
    Private Sub SetErrorFocus()

        Try

            ' After a failed save this moves focus to the control named by glbError.ErrorField;
            ' values other than these two leave focus where it is.
            Select Case glbError.ErrorField

                Case 107
                    Call ctxtName.Focus()

                Case 111
                    Call bizExpenseAccountID.Focus()

            End Select

        Catch
            'We have already shown the error so don't show another
        End Try


    End Sub

End Class
