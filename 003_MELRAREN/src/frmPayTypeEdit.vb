Option Explicit On
Option Strict On

Imports GARDENIA.Library
Imports C1.Win.C1Input

Partial Friend Class frmPayTypeEdit

#Region " Public Interface "

    ''' <summary>
    ''' Set the pay type object to be edited
    ''' </summary>
    ''' <value>pay type object</value>
    ''' <remarks>This must be set before the object is loaded</remarks>
    Public Property PayTypeData() As clsGXPayTypes
        Get
            ' Must be assigned before the form loads. Leaving it Nothing makes the form create and
            ' insert a new pay type.
            Return mobjPayType
        End Get
        Set(ByVal Value As clsGXPayTypes)
            mobjPayType = Value
        End Set
    End Property

#End Region

#Region " Private Member Variables "
    Private mobjPayType As clsGXPayTypes
    Private mstrPayTypeID As String = String.Empty
    Private mintEditMode As glbConstants.genmEditMode
    Private mobjDirtyHelper As New DirtyHelperNew
#End Region

#Region " Form Events "

    Private Sub Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Tell AE objects how to setup
        AESetupBase(Me)

        'We check IsDirty on the form
        mobjDirtyHelper.CreateEvents(Me)

        'Set the Controls
        SetControls()

        'Load the comboboxes with all the codes
        LoadCombos()

        'Apply formatting
        MaskSet()

        'If the obj is NULL that means that a new form has been asked for.
        If mobjPayType Is Nothing Then

            'New pay type
            mintEditMode = glbConstants.genmEditMode.intNew

            'Instantiate a pay type object.
            mobjPayType = New clsGXPayTypes

            'Load the form with some decent defaults
            SetDefaults()

        Else

            'Existing pay type - load controls with its information
            mintEditMode = glbConstants.genmEditMode.intEdit

            'Load the form
            MapToForm()

        End If

        'disable the vac checkbox if it's not used
        If Not mgrGXPayrollSettings.VacationPayUsed Then
            ' The checkbox value is still copied back in MapFromForm. A new pay type therefore
            ' keeps the designer default of checked even though it cannot be changed here.
            chkVac.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' The dirty hooks are attached in Form_Load before the controls are filled, so the flag is
    ''' reset here, after loading has finished.
    ''' </summary>
    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Set form to "not dirty" once it has been loaded and shown
        mobjDirtyHelper.IsDirty = False
    End Sub

#End Region

#Region " Private Functions "

    ''' <summary>
    ''' User has selected to cancel editing
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>The CancelButton is set for the form, so this event is here just to close
    ''' the form.  Unsaved changes are checked in the Closing event</remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' CancelButton already closes the form. The save prompt runs in Form_Closing for both
        ' paths.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Set any local control variables
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetControls()
        ' The account picker offers only user-postable expense accounts.
        bizExpenseAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
    End Sub

    ''' <summary>
    ''' Loads dropdowns with selectable items
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadCombos()
        'Entering a value is mandatory on T4 Box Selection
        cboT4BoxNo.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.PayTypeT4), True)
        cboRL1.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.PayTypeRL1), True)
    End Sub

    ''' <summary>
    ''' Set any important defaults for the controls
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetDefaults()
        ' T4 and RL-1 boxes stay empty. ROE and vacation checkboxes keep their designer default of
        ' checked, and HSF and WCB stay unchecked.
        ctxtName.Value = String.Empty
        bizExpenseAccountID.AEValue = String.Empty

        chkIsActive.AEValue = True
    End Sub

    ''' <summary>
    ''' Fill any controls on the form
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MapToForm()
        ctxtName.Value = mobjPayType.Description
        bizExpenseAccountID.AEValue = mobjPayType.ExpenseAccountID
        cboT4BoxNo.AEValue = mobjPayType.T4Box
        cboRL1.AEValue = mobjPayType.RL1Box
        chkHSF.Checked = mobjPayType.HSF
        chkWCB.Checked = mobjPayType.WCB
        chkVac.Checked = mobjPayType.Vacationable
        chkIsActive.AEValue = mobjPayType.IsActive
        chkIncludeOnROEEarnings.AEValue = mobjPayType.IncludeOnROEEarnings
        chkIncludeOnROEHours.AEValue = mobjPayType.IncludeOnROEHours

    End Sub

    ''' <summary>
    ''' Save any local controls to business object
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub MapFromForm()
        ' A DBNull name is saved as an empty string, so Description never receives a null.
        mobjPayType.Description = CStr(IIf(ctxtName.ValueIsDbNull, "", ctxtName.Value))
        mobjPayType.ExpenseAccountID = bizExpenseAccountID.AEValue
        mobjPayType.T4Box = cboT4BoxNo.AEValue
        mobjPayType.RL1Box = cboRL1.AEValue
        mobjPayType.HSF = chkHSF.Checked
        mobjPayType.WCB = chkWCB.Checked
        mobjPayType.Vacationable = chkVac.Checked
        mobjPayType.IsActive = chkIsActive.AEValue
        mobjPayType.IncludeOnROEEarnings = chkIncludeOnROEEarnings.AEValue
        mobjPayType.IncludeOnROEHours = chkIncludeOnROEHours.AEValue

    End Sub

    ''' <summary>
    ''' Masks any control so that we get the right character controls
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MaskSet()
        Call utlForm.FormatC1TextPlain(ctxtName, 50)
    End Sub

    ''' <summary>
    ''' Used to localize captions and text
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillFrenchCaptions(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The WCB caption depends on the business's province and replaces the designer placeholder
        ' text.
        chkWCB.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province)
        chkIsActive.Text = utlMsg.GetString(-1493646792, "", "", "") ' Active
        chkIncludeOnROEEarnings.Text = utlMsg.GetString(314657925, "", "", "") ' ROE (Earnings)
        chkIncludeOnROEHours.Text = utlMsg.GetString(45426653, "", "", "") ' ROE (Hours)
        lblT4.Text = utlMsg.GetString(-1899784983, "", "", "") ' Include on T4 Box
        lblRL1.Text = utlMsg.GetString(1383614034, "", "", "") ' Include on RL-1 Box

        ' These captions have no message lookup, so the French text is set directly. English comes
        ' from the designer.
        If Not prxLanguage.IsEnglish() Then
            'Label labels
            Label2.Text = "Compte de dépenses :"
            Label1.Text = "Nom du type de paye :"

            chkHSF.Text = "FSS"

            'Command buttons
            btnSave.Text = "&Enregistrer"
            btnCancel.Text = "A&nnuler"

            chkVac.Text = "Revenus comptabilisés dans la paye de vacances"
        End If
    End Sub

    ''' <summary>
    ''' Save any changes, then hide the form
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>Setting the DialogResult closes the form once the data is saved</remarks>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles btnSave.Click

        'Save - if successful - hide the form
        If SaveData() Then
            ' Setting DialogResult closes the dialog, which raises Closing. SaveData has already
            ' cleared the dirty flag, so the user is not asked to save again.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If

    End Sub

    ''' <summary>
    ''' The form is closing so check to see if any new or changed data
    ''' needs to be saved.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing

        Dim intSave As DialogResult

        ' WinForms raises FormClosing with a FormClosingEventArgs, so this cast holds. While the MDI
        ' parent is closing, this form refuses to close and no save prompt is shown.
        If CType(e, FormClosingEventArgs).CloseReason = CloseReason.MdiFormClosing Then
            e.Cancel = True
            Exit Sub
        End If

        'Ask the user if any changes made
        If mobjDirtyHelper.IsDirty Then
            ' Closing can start from outside this form, so it is brought forward for the
            ' confirmation prompt.
            Me.BringToFront()
            intSave = utlMsg.ShowSaveConfirmation()
            Select Case intSave
                Case System.Windows.Forms.DialogResult.Yes
                    ' Yes saves first. A failed save keeps the form open with the edits intact,
                    ' while No falls through and closes without saving.
                    If Not SaveData() Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Case System.Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Save the pay type object to the database
    ''' </summary>
    ''' <returns>True if Save was successful, False if error occurred</returns>
    ''' <remarks>Error occured is set in case where focus should be set to the appropriate control</remarks>
    Private Function SaveData() As Boolean
        'Check for AE defined obj and check for error in data
        If TypeOf Me.ActiveControl Is IAEInputControl _
            AndAlso Not CType(Me.ActiveControl, IAEInputControl).agxCommitChange() Then
            'Received invalid value error
            glbError.ShowError()
            ' If the focused control cannot commit its pending value, nothing is mapped or
            ' written. Otherwise a half-typed value could be lost or saved invalid.
            Return False
        End If

        'Update all changed information
        MapFromForm()

        ' The mode is fixed in Form_Load: no object passed in means insert, and anything else
        ' means update.
        Select Case mintEditMode

            Case glbConstants.genmEditMode.intNew
                If Not mgrGXPayTypes.InsertPayType(mobjPayType) Then
                    glbError.ShowError()
                    SetErrorFocus()
                    Return False
                End If

            Case Else
                If Not mgrGXPayTypes.UpdatePayType(mobjPayType) Then
                    glbError.ShowError()
                    SetErrorFocus()
                    Return False
                End If

        End Select

        'Save successful - clear dirty flag
        mobjDirtyHelper.IsDirty = False

        Return True

    End Function

    ''' <summary>
    ''' Set the focus to the control that caused the error
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetErrorFocus()

        'Set focus to the control that cause the problem
        Try
            Select Case glbError.ErrorField
                ' Only name and expense account errors move focus. Any other error field leaves
                ' focus where it was, and a failed Focus call is ignored.
                Case clsGXPayTypes.menmFields.Description
                    ctxtName.Focus()
                Case clsGXPayTypes.menmFields.ExpenseAccountID
                    bizExpenseAccountID.Focus()
            End Select
        Catch
            'Do nothing
        End Try

    End Sub

    ''' <summary>
    ''' Display info
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboT4BoxNo_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboT4BoxNo.EditValueChanged
        Select Case cboT4BoxNo.AEValue
            ' Codes are compared as strings. 66 and 67 show the partially exempt notice, 71, 88
            ' and 69 show the fully exempt notice, and any other code or an empty value hides it.
            Case 66.ToString, 67.ToString
                lblT4Notice.Text = utlMsg.GetString(1690169852, "", "", "") ' The selected code is partially tax exempt and will not be included in box 14.
                lblT4Notice.Visible = True
            Case 71.ToString, 88.ToString, 69.ToString
                lblT4Notice.Text = utlMsg.GetString(1690169849, "", "", "") ' The selected code is tax exempt and will not be included in box 14.
                lblT4Notice.Visible = True
            Case Else
                lblT4Notice.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Display info
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cboRL1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRL1.EditValueChanged
        ' Only code Q shows the Box A notice.
        If (cboRL1.AEValue = "Q") Then
            lblRL1Notice.Text = utlMsg.GetString(1176809090, "", "", "") ' The selected code is not included in Box A of the RL-1.
            lblRL1Notice.Visible = True
        Else
            lblRL1Notice.Visible = False
        End If
    End Sub

#End Region

End Class
