' Modal dialog for adding or editing a capital cost allowance class along with one fiscal year's
' figures for it. The public ShowDialog overloads either build fresh schedule and schedule-year
' objects for a fiscal year ID or take existing ones; both then go through the private ShowDialog,
' which prepares the controls and shows the form. The form tells add from edit by whether the
' schedule's CCAScheduleID is empty, and this decides the caption, which class-number control is
' shown and whether the "10.1" check applies. Save copies the controls back into the held objects,
' validates them through mgrGXCCASchedule and closes with OK, so the caller reads the result from
' the CCASchedule and CCAScheduleYear properties.
Imports AEFDB

Friend Class frmCapitalCostAllowanceEdit
    Inherits frmBase

#Region " Properties "
    ''' <summary>
    ''' MapFromForm writes into whichever objects these fields hold, and the public properties
    ''' return the same objects once the dialog closes.
    ''' </summary>
    Private mobjCCASchedule As clsGXCCASchedule
    Private mobjCCAScheduleYear As clsGXCCAScheduleYears
    ''' <summary>
    ''' Used only to supply the fiscal year string for the details group caption.
    ''' </summary>
    Private mobjFiscalYear As clsGXFiscalYears

    ''' <summary>
    ''' Set by the text boxes' agxMadeDirty events and cleared after setup and after a successful
    ''' validation; FormClosing prompts to save only while it is True.
    ''' </summary>
    Private mblnDirty As Boolean

    Public ReadOnly Property CCASchedule() As clsGXCCASchedule
        Get
            Return mobjCCASchedule
        End Get
    End Property

    Public ReadOnly Property CCAScheduleYear() As clsGXCCAScheduleYears
        Get
            Return mobjCCAScheduleYear
        End Get
    End Property

#End Region

    ' New method to set the initial dialog box fields for an add operation
    Public Shadows Function ShowDialog(ByVal strFiscalYearID As String) As DialogResult

        ' Fresh objects for an add; the rest of the form treats an empty CCAScheduleID as the add
        ' case.
        mobjCCASchedule = New clsGXCCASchedule
        mobjCCAScheduleYear = New clsGXCCAScheduleYears
        mobjCCAScheduleYear.FiscalYearID = strFiscalYearID

        ' Load the FiscalYear object used for descriptors
        mobjFiscalYear = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)

        Return Me.ShowDialog()

    End Function

    Public Shadows Function ShowDialog(ByVal objCCASchedule As clsGXCCASchedule, ByVal objCCAScheduleYear As clsGXCCAScheduleYears) As DialogResult
        mobjCCASchedule = objCCASchedule
        mobjCCAScheduleYear = objCCAScheduleYear
        ' The fiscal year is read from the year object, so this overload needs a year object that
        ' is not Nothing.
        mobjFiscalYear = objCCAScheduleYear.GetFiscalYear()

        Return Me.ShowDialog()

    End Function

    ''' <summary>
    ''' Masks and account pickers are set up before MapToForm so loaded values go into controls that
    ''' are already formatted and configured.
    ''' </summary>
    Private Shadows Function ShowDialog() As DialogResult
        Try

            Me.AESetupBase(Me)

            Call MaskSet()

            Call SetControls()
            Call SetGUIStrings()
            Call MapToForm()

            Call Enable()

            ' Cleared after MapToForm so values loaded into the controls do not count as user
            ' changes.
            mblnDirty = False

        Catch ex As Exception
            glbError.SetError(ex)
            Return DialogResult.Abort
        End Try

        Return MyBase.ShowDialog()

    End Function


    Private Sub SetControls()
        bizAccumDepAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableCapitalAsset, False)
        bizBookValueAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableCapitalAsset, False)
    End Sub

    Private Sub MaskSet()
        ' only enable Class Number field for an add (doesn't exist)

        ' we ensure that a new class is like 10.1 by limiting value to max 99.9
        txtClassNumber.agxNumberFmtTrimDecimalNoThousands(4, 1, 1D, 99.9D, "0")

        ' The rate ranges of 0 to 100 match the clamping done in txtRate_Leave.
        txtBeginningBalance.agxNumberFmtCurrency(0D, 99999999.99D, False, "0")
        txtMaxCCARate.agxNumberFmt(3, 1, 0D, 100D, "0")
        txtUserCCARate.agxNumberFmt(3, 1, 0D, 100D, "0")

    End Sub

    Private Sub SetGUIStrings()
        ' Form caption for "Edit Capital Cost Allowance Class" 
        If (mobjCCASchedule.CCAScheduleID.Length = 0) Then
            Me.Text = utlMsg.GetString(1730540551)
        Else
            ' Form caption for "Update Capital Cost Allowance Class"
            Me.Text = utlMsg.GetString(1358177984)
        End If
        ' Cancel Button 
        Me.btnCancel.Text = utlMsg.GetString(-227292745)
        ' Save Button 
        Me.btnSave.Text = utlMsg.GetString(-952164610)
        ' Original Balance 
        Me.lblBeginningBalanceLabel.Text = utlMsg.GetString(-1569004823)
        ' Maximum CCA Rate 
        Me.lblMaxCCARateLabel.Text = utlMsg.GetString(1791205045)
        ' User CCA Rate 
        Me.lblUserCCARateLabel.Text = utlMsg.GetString(162479728)
        ' Capital Asset Account 
        Me.lblBookValueAccountLabel.Text = utlMsg.GetString(358881121)
        ' Accumulated Depreciation Account 
        Me.lblAccumDepAccountLabel.Text = utlMsg.GetString(1765885839)
        ' Class: 
        Me.lblClassNumberLabel.Text = utlMsg.GetString(-278943657)
        ' Details for %1$s 
        Me.grpYearDetails.agxText = utlMsg.GetString(-1096208178, mobjFiscalYear.FiscalYearString)

    End Sub

    Private Sub Enable()

        ' The two controls are shown in opposite cases: an editable text box when adding, a
        ' read-only label when editing. MapFromForm uses this visibility to decide whether to copy
        ' the class number.
        txtClassNumber.Visible = (mobjCCASchedule.CCAScheduleID.Length = 0)
        lblClassNumber.Visible = (mobjCCASchedule.CCAScheduleID.Length > 0)

    End Sub

    Private Sub MapToForm()

        ' The class number goes only to the label, so in add mode the text box starts empty.
        lblClassNumber.agxText = mobjCCASchedule.ClassNumber
        bizAccumDepAccountID.AEValue = mobjCCASchedule.AccumulatedDepreciationAccountID
        bizBookValueAccountID.AEValue = mobjCCASchedule.BookValueAccountID

        txtBeginningBalance.agxValue = mobjCCAScheduleYear.BeginningBalance
        txtMaxCCARate.agxValue = mobjCCAScheduleYear.MaximumCCADepreciationRate
        txtUserCCARate.agxValue = mobjCCAScheduleYear.UserDepreciationRate

    End Sub

    Private Sub MapFromForm()
        ' Only in add mode; an edit never changes an existing class number.
        If txtClassNumber.Visible Then
            mobjCCASchedule.ClassNumber = txtClassNumber.agxText
        End If

        mobjCCASchedule.AccumulatedDepreciationAccountID = bizAccumDepAccountID.AEValue
        mobjCCASchedule.BookValueAccountID = bizBookValueAccountID.AEValue

        mobjCCAScheduleYear.BeginningBalance = txtBeginningBalance.agxValue
        mobjCCAScheduleYear.MaximumCCADepreciationRate = txtMaxCCARate.agxValue
        mobjCCAScheduleYear.UserDepreciationRate = txtUserCCARate.agxValue

    End Sub

    ''' <summary>
    ''' Maps glbError.ErrorField, which may come from either class's field enum, to its control; an
    ''' unmatched field leaves focus alone, and focus errors are swallowed so the error can still be
    ''' shown.
    ''' </summary>
    Private Sub SetErrorFocus()
        Try
            Select Case glbError.ErrorField
                Case clsGXCCASchedule.menmFields.ClassNumber
                    txtClassNumber.Focus()
                Case clsGXCCASchedule.menmFields.BookValueAccountID
                    bizBookValueAccountID.Focus()
                Case clsGXCCASchedule.menmFields.AccumulatedDepreciationAccountID
                    bizAccumDepAccountID.Focus()
                Case clsGXCCAScheduleYears.menmFields.BeginningBalance
                    txtBeginningBalance.Focus()
                Case clsGXCCAScheduleYears.menmFields.UserDepreciationRate
                    txtUserCCARate.Focus()
                Case clsGXCCAScheduleYears.menmFields.MaximumCCADepreciationRate
                    txtMaxCCARate.Focus()
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Function CheckCCASchedule() As Boolean

        glbError.ClearError()
        ' Trap the "10.1" code and display the error
        ' This class should only be created through CIF maintenance
        If mobjCCASchedule.CCAScheduleID.Length = 0 AndAlso mobjCCASchedule.ClassNumber = "10.1" Then
            ' display error indicating the user can not create 10.1 class
            glbError.SetError(utlMsgBase.CapitalAssets.ErCCANo101Class)
            Return False
        End If

        ' With a year object, the schedule and year are validated together; without one, only the
        ' schedule is checked.
        If Not (mobjCCAScheduleYear Is Nothing) Then
            If mgrGXCCASchedule.CheckCCAScheduleAndYear(mobjCCASchedule, mobjCCAScheduleYear) = False Then
                Return False
            End If
        Else
            If mgrGXCCASchedule.CheckCCASchedule(mobjCCASchedule) = False Then
                Return False
            End If
        End If

        Return True

    End Function

    Private Function ValidateObjects() As Boolean

        ' Controls are copied into the objects first so validation sees what is on screen.
        Call MapFromForm()

        If Not CheckCCASchedule() Then
            Select Case glbError.ErrorCode
                ' This code is a warning rather than a hard error: answering Yes falls through to
                ' success, and any other answer returns False without focusing a field or showing
                ' the error.
                Case utlMsgBase.CapitalAssets.ErCCAConfirmSameAccounts
                    If utlMsg.ShowConfirmation(glbError.ErrorCode) = DialogResult.Yes Then

                    Else
                        Return False
                    End If
                Case Else
                    Call SetErrorFocus()
                    glbError.ShowError()
                    Return False
            End Select
        End If

        ' Cleared so the FormClosing raised by the following Close does not prompt to save again.
        mblnDirty = False
        Return True

    End Function

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        If ValidateObjects() Then
            DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing still goes through FormClosing, where unsaved changes can be saved and the
        ' result changed to OK.
        DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only the four text boxes mark the form dirty; changing an account picker alone does not
    ''' trigger the save prompt.
    ''' </summary>
    Private Sub Dirty() Handles txtBeginningBalance.agxMadeDirty, txtClassNumber.agxMadeDirty, txtMaxCCARate.agxMadeDirty, txtUserCCARate.agxMadeDirty

        mblnDirty = True

    End Sub

    Private Sub frmCapitalCostAllowanceEdit_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim intMsgBoxResult As DialogResult

        If mblnDirty Then
            Me.BringToFront()
            ' changes were made - prompt user to save the changes
            intMsgBoxResult = utlMsg.ShowSaveConfirmation
            ' Cancel keeps the form open; Yes validates and closes with OK only on success,
            ' otherwise stays open; No closes with whatever DialogResult was already set.
            Select Case intMsgBoxResult
                Case DialogResult.Cancel
                    e.Cancel = True
                Case DialogResult.Yes
                    If ValidateObjects() = False Then
                        e.Cancel = True
                    Else
                        DialogResult = DialogResult.OK
                    End If
                Case Else       ' DialogResult.No; changes are not be saved
            End Select

        Else
            If DialogResult = DialogResult.Cancel Then
                ' Clears any error left in glbError from an earlier failed save when the user
                ' backs out with no pending changes.
                glbError.ClearError()
            End If
        End If

    End Sub


    Private Sub txtRate_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles txtMaxCCARate.Leave, txtUserCCARate.Leave
        With CType(sender, C1.Win.C1Input.C1TextBox)
            ' Commits the typed text first so the checks below see what the user entered rather
            ' than the previous value.
            .UpdateValueWithCurrentText()
            ' Empty becomes 0 silently; out-of-range values beep and are clamped, so -5 becomes 0
            ' and 150 becomes 100.
            If .ValueIsDbNull Then
                .Value = 0D
            End If
            If CDec(.Value) < 0 Then
                Beep()

                .Value = 0D
            End If
            If CDec(.Value) > 100 Then
                Beep()
                .Value = 100D
            End If
        End With
    End Sub

    Private Sub txtClassNumber_agxTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtClassNumber.agxTextChanged
        ' Only for an add, where the year has no CCAScheduleID: each class number change looks up
        ' that class's maximum rate through mgrCRA and puts it into the maximum rate box. The user
        ' rate is left unchanged, and in edit mode no lookup is made.
        If Not mobjCCAScheduleYear Is Nothing Then
            If mobjCCAScheduleYear.CCAScheduleID.Length = 0 Then
                'set rates
                txtMaxCCARate.agxValue = mgrCRA.GetCCAScheduleRatesByClassNumber(txtClassNumber.agxText).MaximumRate
            End If
        End If
    End Sub
End Class
