' Creates or edits one deduction record held in a clsGXDeductions object. Load prepares the
' lookups and applies defaults, then either starts a new record (when DeductionData was left
' Nothing) or copies the given record onto the controls with MapToForm. Control handlers keep the
' remit, expense/income and CRA source choices consistent by clearing, showing and enabling the
' related fields. Saving goes through SaveData, which commits the active control, runs MapFromForm
' and calls mgrGXDeductions to insert or update according to the mode fixed at load. A dirty flag
' decides whether closing asks to save; it is reset once the form is shown and after each
' successful save.
Imports System.ComponentModel
Imports GARDENIA
Friend Class frmDeductionEdit
    Inherits frmBase

#Region " Local Data "

    ''' <summary>
    ''' The record being edited. It is supplied through DeductionData or created in Form_Load, and
    ''' MapFromForm fills it just before it is saved.
    ''' </summary>
    Private mobjDeduction As clsGXDeductions
    Private mstrDeductionID As String = String.Empty
    ''' <summary>
    ''' Set only when the form is first shown. Handlers check it so that Load's own assignments do
    ''' not clear accounts or pop the tag tip.
    ''' </summary>
    Private mblnInitialized As Boolean
    ''' <summary>
    ''' New or edit, chosen once in Form_Load by whether DeductionData was set. SaveData uses it to
    ''' pick insert or update.
    ''' </summary>
    Private mintEditMode As glbConstants.genmEditMode
    Private mobjDirtyHelper As New DirtyHelperNew

#End Region

#Region " Properties "

    ''' <summary>
    ''' Set before showing the form to edit an existing record; left Nothing, the form makes a new
    ''' one. After a successful save it returns the object with the form's values mapped in.
    ''' </summary>
    Public Property DeductionData() As clsGXDeductions
        Get
            Return mobjDeduction
        End Get
        Set(ByVal Value As clsGXDeductions)
            mobjDeduction = Value
        End Set
    End Property

#End Region

#Region " Methods "

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AESetupBase(Me)

        ' Hooked before any value is set, so load-time assignments may mark the form dirty;
        ' Form_Shown clears that.
        mobjDirtyHelper.CreateEvents(Me)

        pnlNotASource.BorderStyle = BorderStyle.None
        pnlSource.BorderStyle = BorderStyle.None

        SetControls()
        cboCRASource.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.CRASource))
        cboT4BoxNo.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.DeductionT4Gen), True)
        cboRL1BoxNo.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.DeductionRL1Gen), True)

        ' Order matters: masks, then defaults and CRA panels, and only then the stored values, so
        ' an edited record overwrites the defaults.
        MaskSet()
        SetDefaults()
        ' Runs while cboCRASource still holds the default "N". The source value later set by
        ' MapToForm reaches EnableCRA only through cboCRASource_AEModified.
        EnableCRA()

        If mobjDeduction Is Nothing Then
            mintEditMode = glbConstants.genmEditMode.intNew
            mobjDeduction = New clsGXDeductions
        Else
            mintEditMode = glbConstants.genmEditMode.intEdit
            MapToForm()
        End If
    End Sub

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Discards dirty marks raised during Load, so closing an untouched form does not prompt to
        ' save.
        mobjDirtyHelper.IsDirty = False
    End Sub

    Private Sub SetControls()

        bizEmpExpenseAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
        bizExpenseAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
        bizIncomeAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableIncome, False)
        bizLiabAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableLiability, False)
    End Sub

    ''' <summary>
    ''' A new record starts as a remitted deduction with no accounts, a zero employer rate, the
    ''' expense option, tag GEN, no CRA source and active.
    ''' </summary>
    Private Sub SetDefaults()
        ctxtName.Value = String.Empty
        chkRemit.Checked = True

        ZeroDeductionAccouts()
        ctxtEmpShareRate.Value = 0

        optExpense.Checked = True
        ZeroNonDeductionAccouts(True, True)

        ctxtDeductionGrpTag.Value = "GEN"
        cboCRASource.AEValue = "N"
        chkIsActive.AEValue = True
    End Sub

    Private Sub MapToForm()

        ctxtName.Value = mobjDeduction.Description

        ' Remit is inferred: it ends checked only when the record has a liability account.
        chkRemit.Checked = False
        ctxtEmpShareRate.Value = mobjDeduction.EmployerShareRate
        bizLiabAccountID.AEValue = mobjDeduction.LiabilityAccountID

        If mobjDeduction.LiabilityAccountID <> "" Then chkRemit.Checked = True
        bizEmpExpenseAccountID.AEValue = mobjDeduction.EmployerShareExpenseAccountID
        If mobjDeduction.LiabilityAccountID <> "" Or mobjDeduction.EmployerShareExpenseAccountID <> "" Then
            grpNoDeduction.Visible = False
            grpDeduction.Visible = True
        End If

        bizExpenseAccountID.AEValue = mobjDeduction.ExpenseAccountID
        If mobjDeduction.ExpenseAccountID <> "" Then
            optExpense.Checked = True
            EnableExpense()
        End If
        bizIncomeAccountID.AEValue = mobjDeduction.IncomeAccountID
        If mobjDeduction.IncomeAccountID <> "" Then
            optIncome.Checked = True
            EnableIncome()
        End If
        ' Tested after the liability block, so a record with both a liability account and an
        ' expense or income account ends with grpNoDeduction showing. Example: liability "2100"
        ' with empty expense and income leaves grpDeduction visible.
        If mobjDeduction.ExpenseAccountID <> "" Or mobjDeduction.IncomeAccountID <> "" Then
            grpNoDeduction.Visible = True
            grpDeduction.Visible = False
        End If

        cboCRASource.AEValue = mobjDeduction.DeductionType
        ctxtDeductionGrpTag.Value = mobjDeduction.Tag
        ctxtMaxAnnCont.Value = mobjDeduction.MaxAnnualContribution
        cboT4BoxNo.AEValue = mobjDeduction.T4Box
        cboRL1BoxNo.AEValue = mobjDeduction.RL1Box

        chkIsActive.AEValue = mobjDeduction.IsActive
    End Sub

    ''' <summary>
    ''' Copies the controls back into mobjDeduction. Empty text boxes become "" or 0 rather than
    ''' DBNull.
    ''' </summary>
    Public Sub MapFromForm()

        If ctxtName.ValueIsDbNull Then
            mobjDeduction.Description = ""
        Else
            mobjDeduction.Description = ctxtName.Value
        End If

        mobjDeduction.LiabilityAccountID = bizLiabAccountID.AEValue

        If ctxtEmpShareRate.ValueIsDbNull Then
            mobjDeduction.EmployerShareRate = 0
        Else
            mobjDeduction.EmployerShareRate = ctxtEmpShareRate.Value
        End If

        ' An employer expense account is kept only with a nonzero rate. With a rate of 0, any
        ' chosen account is dropped.
        If mobjDeduction.EmployerShareRate = 0 Then
            mobjDeduction.EmployerShareExpenseAccountID = String.Empty
        Else
            mobjDeduction.EmployerShareExpenseAccountID = bizEmpExpenseAccountID.AEValue
        End If

        mobjDeduction.ExpenseAccountID = bizExpenseAccountID.AEValue
        mobjDeduction.IncomeAccountID = bizIncomeAccountID.AEValue
        mobjDeduction.DeductionType = cboCRASource.AEValue

        ' Box numbers, the annual maximum and the tag are taken from the user only when the
        ' deduction is not a CRA source. Example: source "F" saves T4Box and RL1Box as "", maximum
        ' 0 and tag "REV", whatever the hidden controls hold.
        If cboCRASource.AEValue = "N" Then
            'Only for not information is need, clear the record
            mobjDeduction.T4Box = cboT4BoxNo.AEValue
            mobjDeduction.RL1Box = cboRL1BoxNo.AEValue
            If ctxtMaxAnnCont.ValueIsDbNull Then
                mobjDeduction.MaxAnnualContribution = 0
            Else
                mobjDeduction.MaxAnnualContribution = ctxtMaxAnnCont.Value
            End If

            If ctxtDeductionGrpTag.ValueIsDbNull Then
                mobjDeduction.Tag = ""
            Else
                mobjDeduction.Tag = ctxtDeductionGrpTag.Value
            End If
        Else
            mobjDeduction.T4Box = String.Empty
            mobjDeduction.RL1Box = String.Empty
            mobjDeduction.MaxAnnualContribution = 0
            mobjDeduction.Tag = "REV"
        End If

        mobjDeduction.IsActive = chkIsActive.AEValue
    End Sub

    Private Sub MaskSet()

        utlC1.NumberFmt(ctxtEmpShareRate, 3, 3)
        utlForm.FormatC1TextPlain(ctxtName, 50)
        utlForm.FormatC1TextPlain(ctxtDeductionGrpTag, 3)
        utlForm.FormatC1Currency(ctxtMaxAnnCont)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    ''' <summary>
    ''' Clears the remitted-deduction fields: the liability account, the employer expense account
    ''' and the employer rate.
    ''' </summary>
    Private Sub ZeroDeductionAccouts()

        bizLiabAccountID.AEValue = String.Empty
        bizEmpExpenseAccountID.AEValue = String.Empty
        ctxtEmpShareRate.Value = 0
    End Sub

    ''' <summary>
    ''' Each flag clears one of the non-remitted accounts, so a caller can keep the account for the
    ''' option just chosen.
    ''' </summary>
    Private Sub ZeroNonDeductionAccouts(ByVal bExpense As Boolean, ByVal bIncome As Boolean)
        If bExpense Then
            bizExpenseAccountID.AEValue = String.Empty
        End If
        If bIncome Then
            bizIncomeAccountID.AEValue = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Switching remit discards every account and the employer rate, then shows the group of fields
    ''' for the new choice. It is skipped before the form is shown, so an event raised by Load's
    ''' assignments leaves the values intact.
    ''' </summary>
    Private Sub chkRemit_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRemit.AEModified
        If mblnInitialized Then
            ZeroDeductionAccouts()
            ZeroNonDeductionAccouts(True, True)
            If chkRemit.Checked Then
                grpNoDeduction.Visible = False
                grpDeduction.Visible = True
            Else
                grpNoDeduction.Visible = True
                grpDeduction.Visible = False
            End If
        End If
    End Sub

    Private Sub EnableExpense()
        bizExpenseAccountID.Enabled = True
        bizIncomeAccountID.Enabled = False
    End Sub

    Private Sub EnableIncome()
        bizIncomeAccountID.Enabled = True
        bizExpenseAccountID.Enabled = False
    End Sub

    ''' <summary>
    ''' Handles both options. The chosen account is enabled, and the other is cleared and disabled,
    ''' so after a click only the chosen account can hold a value.
    ''' </summary>
    Private Sub optExpense_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optExpense.Click, optIncome.Click
        If sender Is optExpense Then
            ZeroNonDeductionAccouts(False, True)
            EnableExpense()
        Else
            ZeroNonDeductionAccouts(True, False)
            EnableIncome()
        End If
    End Sub


    Private Sub ctxtEmpShareRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtEmpShareRate.TextChanged
        ' The employer expense account matters only with a rate. For example, text "0.000" parses
        ' to 0 and hides pnlExpense, matching MapFromForm dropping that account.
        If utlCmn.DecimalParse(ctxtEmpShareRate.Text) = 0 Then
            pnlExpense.Visible = False
        Else
            pnlExpense.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Second Shown handler; marks the form as ready so the handlers gated on mblnInitialized start
    ''' acting.
    ''' </summary>
    Private Sub DeductionEdit_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        mblnInitialized = True
    End Sub

    Private Sub cboCRASource_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCRASource.AEModified
        EnableCRA()
    End Sub
    ''' <summary>
    ''' "N" means not a CRA source: the user edits the box numbers and tag, and the tag is reset to
    ''' GEN. Any other code shows that source's T4 and RL-1 box texts, or blanks if mgrGXStatic has
    ''' no entry for it.
    ''' </summary>
    Private Sub EnableCRA()
        If cboCRASource.AEValue = "N" Then
            pnlNotASource.Visible = True
            pnlSource.Visible = False
            ctxtDeductionGrpTag.Value = "GEN"
        Else
            pnlNotASource.Visible = False
            pnlSource.Visible = True
            Dim clsCRA As clsGXCRASource
            clsCRA = mgrGXStatic.StCRASource(cboCRASource.AEValue)
            If clsCRA Is Nothing Then
                lblT4Box.Text = String.Empty
                lblRL1Box.Text = String.Empty
            Else
                lblT4Box.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.DeductionT4Rev, clsCRA.T4BoxNo)
                lblRL1Box.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.DeductionRL1Rev, clsCRA.RL1BoxNo)
            End If
        End If
        ' For sources F, P, Q, A and B, the employer rate is forced to zero and locked. Any other
        ' value re-enables the rate but does not restore an earlier one.
        If cboCRASource.AEValue = "F" Or cboCRASource.AEValue = "P" Or cboCRASource.AEValue = "Q" Or cboCRASource.AEValue = "A" Or cboCRASource.AEValue = "B" Then
            ctxtEmpShareRate.Value = 0D
            ctxtEmpShareRate.Enabled = False
        Else
            ctxtEmpShareRate.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The handler detaches itself while the tip is shown, so focus returning to the box from the
    ''' tip does not raise the tip again. It reattaches afterwards.
    ''' </summary>
    Private Sub ctxtDeductionGrpTag_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxtDeductionGrpTag.GotFocus
        If mblnInitialized Then
            RemoveHandler ctxtDeductionGrpTag.GotFocus, AddressOf ctxtDeductionGrpTag_GotFocus
            mgrGXTip.Show(utlMsgBase.Tips.TipPrDeductionTags, "")
            AddHandler ctxtDeductionGrpTag.GotFocus, AddressOf ctxtDeductionGrpTag_GotFocus
        End If
    End Sub
    ''' <summary>
    ''' Also runs on Load. The active checkbox caption is set in every language; the other captions
    ''' are replaced only when the language is not English.
    ''' </summary>
    Private Sub FillFrenchCaptions(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        chkIsActive.Text = utlMsg.GetString(-1493646792, "", "", "")

        If prxLanguage.IsEnglish() Then Exit Sub

        chkRemit.Text = "Retenue nécessitant un versement"
        btnSave.Text = "&Enregistrer"
        Label3.Text = "Compte de dépenses :"
        Label2.Text = "Taux de l'employeur :"
        Label5.Text = "Compte de passif :"
        btnCancel.Text = "A&nnuler"
        Label4.Text = "Numéro de case du T4 :"
        optIncome.Text = "Compte de revenus :"
        optExpense.Text = "Compte de dépenses :"
        lblMaxAnnCont.Text = "Cotisation maximum annuelle :"
        lblDeductionGrpTag.Text = "Code de regroupement des retenues :"
        Label6.Text = "Retenue à la source de l'ARC :"
        Label1.Text = "Nom de la retenue :"
        Label7.Text = "Case du RL-1 :"
        lblT4BoxLabel2.Text = "Numéro de case du T4 :"
        lblRL1Label2.Text = "Case du RL-1 :"

    End Sub

    ''' <summary>
    ''' When the form is shown as a dialog, setting DialogResult closes it. SaveData has already
    ''' cleared the dirty flag, so Form_Closing does not prompt. On failure the form stays open.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SaveData() Then
            DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.FormClosing
        ' Closing because the MDI parent is closing is always refused here. Otherwise unsaved
        ' changes prompt: Cancel keeps the form open, Yes saves and keeps it open if the save
        ' fails, and any other answer closes without saving.
        If CType(e, FormClosingEventArgs).CloseReason = CloseReason.MdiFormClosing Then
            e.Cancel = True
        ElseIf mobjDirtyHelper.IsDirty Then
            Me.BringToFront()
            Select Case utlMsg.ShowSaveConfirmation()
                Case DialogResult.Cancel : e.Cancel = True
                Case DialogResult.Yes : If Not SaveData() Then e.Cancel = True
            End Select
        End If
    End Sub

    Private Function SaveData() As Boolean

        ' Commits the value still being typed in the focused control so that MapFromForm reads it.
        ' A rejected value aborts the save and shows the pending error.
        If TypeOf Me.ActiveControl Is IAEInputControl Then
            If Not CType(Me.ActiveControl, IAEInputControl).agxCommitChange() Then
                glbError.ShowError()
                Return False
            End If
        End If

        Call MapFromForm()

        ' Both calls also receive the remit, expense and income choices, which MapFromForm does
        ' not copy to the record.
        Select Case mintEditMode
            Case glbConstants.genmEditMode.intNew
                If Not mgrGXDeductions.InsertDeduction(mobjDeduction, chkRemit.Checked, optExpense.Checked, optIncome.Checked) Then
                    glbError.ShowError()
                    Call SetErrorFocus()
                    Return False
                End If

            Case Else
                If Not mgrGXDeductions.UpdateDeduction(mobjDeduction, chkRemit.Checked, optExpense.Checked, optIncome.Checked) Then
                    glbError.ShowError()
                    Call SetErrorFocus()
                    Return False
                End If
        End Select

        ' Dirty is cleared only after the insert or update succeeds, so a failed save still
        ' prompts on close.
        mobjDirtyHelper.IsDirty = False
        Return True

    End Function

    ''' <summary>
    ''' After a failed insert or update, moves focus to the control matching glbError.ErrorField.
    ''' Codes 303 to 305 and unknown codes leave focus where it is, and any exception from focusing
    ''' is ignored.
    ''' </summary>
    Private Sub SetErrorFocus()
        Try
            Select Case glbError.ErrorField
                Case 298
                    ctxtName.Focus()

                Case 307
                    bizExpenseAccountID.Focus()

                Case 308
                    bizIncomeAccountID.Focus()

                Case 306
                    bizLiabAccountID.Focus()

                Case 302
                    ctxtDeductionGrpTag.Focus()

                Case 303

                Case 304

                Case 305

            End Select
        Catch
        End Try

    End Sub
#End Region


End Class
