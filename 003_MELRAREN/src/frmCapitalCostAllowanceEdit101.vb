' Edits the accounts of one class 10.1 schedule and, optionally, the balance and rates of one of
' its years, writing the changes into the objects the form holds. Both public ShowDialog overloads
' set the schedule and year fields, then call the private ShowDialog, which prepares the controls,
' loads the values and shows the form. Save copies the control values back (MapFromForm), checks
' them through mgrGXCCASchedule, and closes with OK. Callers then read the edited objects through
' CCASchedule and CCAScheduleYear. A dirty flag, set when any of the three numeric boxes is
' edited, triggers a save prompt on closing.
Imports C1.Win.C1Input
Friend Class frmCapitalCostAllowanceEdit101

    ''' <summary>
    ''' MapFromForm writes the edited account IDs into this object, and callers read it back through
    ''' CCASchedule.
    ''' </summary>
    Private mobjCCASchedule As clsGXCCASchedule
    ''' <summary>
    ''' When Nothing, the form works on the schedule alone: the year group is hidden, only the
    ''' account pickers are mapped, and CheckCCASchedule is used instead of CheckCCAScheduleAndYear.
    ''' </summary>
    Private mobjCCAScheduleYear As clsGXCCAScheduleYears
    ''' <summary>
    ''' Set only by the three numeric boxes, not by the account pickers. It is cleared after loading
    ''' and after a successful validation.
    ''' </summary>
    Private mblnDirty As Boolean

#Region " Properties "

    Public ReadOnly Property CCASchedule() As clsGXCCASchedule
        Get
            Return (mobjCCASchedule)
        End Get
    End Property

    Public ReadOnly Property CCAScheduleYear() As clsGXCCAScheduleYears
        Get
            Return (mobjCCAScheduleYear)
        End Get
    End Property

#End Region

#Region " Standard Procedures "

    Overloads Function ShowDialog(ByVal objCapitalAsset As clsGXCapitalAssets) As System.Windows.Forms.DialogResult

        ' Each call starts a fresh schedule fixed to class "10.1". The year stays Nothing, so the
        ' year fields are skipped throughout.
        mobjCCASchedule = New clsGXCCASchedule
        mobjCCASchedule.ClassNumber = "10.1"

        mobjCCAScheduleYear = Nothing

        Return (ShowDialog())

    End Function

    Overloads Function ShowDialog(ByVal objCCASchedule As clsGXCCASchedule, ByVal objCCAScheduleYear As clsGXCCAScheduleYears) As System.Windows.Forms.DialogResult

        mobjCCASchedule = objCCASchedule
        mobjCCAScheduleYear = objCCAScheduleYear

        Return (ShowDialog())

    End Function

    ''' <summary>
    ''' The pickers and masks are set up before MapToForm assigns values. The dirty flag is reset
    ''' afterwards so that values loaded into the form do not count as user edits.
    ''' </summary>
    Private Overloads Function ShowDialog() As System.Windows.Forms.DialogResult

        Try
            AESetupBase(Me)
            SetControls()
            MaskSet()
            SetGUIStrings()
            MapToForm()
            Enable()

            mblnDirty = False

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            ' If setup fails, the error is recorded and Abort is returned without the form ever
            ' being shown.
            Return (DialogResult.Abort)
        End Try

        Return (MyBase.ShowDialog())

    End Function

    ''' <summary>
    ''' Sets-up any controls that require it.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetControls()

        '********************************************************************************
        'Sets up the picker lists on the form
        bizBookValueAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableCapitalAsset, False)
        bizAccumDepAccountID.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableCapitalAsset, False)

    End Sub

    Private Sub MaskSet()

        ' The beginning balance is limited to 0 through 99,999,999.99.
        txtBeginningBalance.agxNumberFmtCurrency(0, 99999999.99D, False, "0")
        ' Both rates are held to 0 through 100 by this mask. txtRate_Leave clamps them again when
        ' focus leaves the box.
        txtMaxCCARate.agxNumberFmt(3, 1, 0, 100, "0")
        txtUserCCARate.agxNumberFmt(3, 1, 0, 100, "0")

    End Sub

#End Region

#Region " Interface Procedures "

    Private Sub SetGUIStrings()

        Text = utlMsg.GetString(&H9FB1B964, "", "", "")
        lblInfo.Text = utlMsg.GetString(&H178A6AC8, "", "", "")
        lblInfo2.Text = utlMsg.GetString(&H7EDCB4BA, "", "", "")
        lblPurchaseAmountLabel.Text = utlMsg.GetString(&H313E3815, "", "", "")
        lblMaxCCARateLabel.Text = utlMsg.GetString(&HB77BEEB9, "", "", "")
        lblUserCCARateLabel.Text = utlMsg.GetString(&H1E3169A8, "", "", "")
        lblBookValueAccountLabel.Text = utlMsg.GetString(&H44F1925D, "", "", "")
        lblAccumDepAccountLabel.Text = utlMsg.GetString(&HC989177B, "", "", "")
        lblBeginningBalanceLabel.Text = utlMsg.GetString(&H474B417D, "", "", "")

        btnCancel.Text = utlMsg.GetString(&HF273C9B7, "", "", "")
        btnSave.Text = utlMsg.GetString(&HC73F1EFE, "", "", "")

        ' Only a year gets a group caption, which is built from its fiscal year string.
        If mobjCCAScheduleYear IsNot Nothing Then
            grpYearDetails.agxText = utlMsg.GetString(&HF4C313C6, mobjCCAScheduleYear.GetFiscalYear.FiscalYearString, "", "")
        End If

    End Sub

    Private Sub Enable()

        grpYearDetails.Visible = (mobjCCAScheduleYear IsNot Nothing)
        lblInfo2.Visible = (mobjCCAScheduleYear IsNot Nothing)

    End Sub

#End Region

#Region " Form Procedures "

    Private Sub MapToForm()

        bizAccumDepAccountID.AEValue = mobjCCASchedule.AccumulatedDepreciationAccountID
        bizBookValueAccountID.AEValue = mobjCCASchedule.BookValueAccountID

        If mobjCCAScheduleYear IsNot Nothing Then

            Dim decPurchaseAmount As Decimal = 0

            txtBeginningBalance.agxValue = mobjCCAScheduleYear.BeginningBalance

            ' A schedule with no ID yet shows a purchase total of 0.00. With the format below,
            ' -1234.5 is shown as (1,234.50).
            If mobjCCASchedule.CCAScheduleID.Length > 0 Then
                decPurchaseAmount = mgrGXCapitalAssets.GetTotalPurchasesByCCAScheduleID(mobjCCASchedule.CCAScheduleID)
            End If
            lblPurchaseAmount.agxText = decPurchaseAmount.ToString("##,###,##0.00;(##,###,##0.00)")

            ' A year with no schedule ID takes the default maximum rate for class "10.1". A year
            ' that has an ID shows its stored rate.
            If mobjCCAScheduleYear.CCAScheduleID.Length = 0 Then
                txtMaxCCARate.agxValue = mgrCRA.GetCCAScheduleRatesByClassNumber("10.1").MaximumRate
            Else
                txtMaxCCARate.agxValue = mobjCCAScheduleYear.MaximumCCADepreciationRate
            End If

            txtUserCCARate.agxValue = mobjCCAScheduleYear.UserDepreciationRate

        End If

    End Sub

    Private Sub MapFromForm()

        mobjCCASchedule.AccumulatedDepreciationAccountID = bizAccumDepAccountID.AEValue
        mobjCCASchedule.BookValueAccountID = bizBookValueAccountID.AEValue

        If mobjCCAScheduleYear IsNot Nothing Then

            mobjCCAScheduleYear.BeginningBalance = txtBeginningBalance.agxValue
            mobjCCAScheduleYear.MaximumCCADepreciationRate = txtMaxCCARate.agxValue
            mobjCCAScheduleYear.UserDepreciationRate = txtUserCCARate.agxValue

        End If

    End Sub

    Private Sub SetErrorFocus()

        Try

            ' The ErrorField left by the failed check decides which control gets focus, and
            ' unlisted fields leave focus where it is. Exceptions are swallowed, so focusing can
            ' never stop the error from being shown.
            Select Case glbError.ErrorField

                Case 212
                    bizBookValueAccountID.Focus()

                Case 213
                    bizAccumDepAccountID.Focus()

                Case 217
                    txtBeginningBalance.Focus()

                Case 218
                    txtUserCCARate.Focus()

                Case 219
                    txtMaxCCARate.Focus()

            End Select

        Catch
        End Try

    End Sub

    Private Function CheckCCASchedule() As Boolean

        ' The error is cleared first so that ErrorCode and ErrorField afterwards reflect only this
        ' check.
        glbError.ClearError()

        If mobjCCAScheduleYear IsNot Nothing Then
            If Not mgrGXCCASchedule.CheckCCAScheduleAndYear(mobjCCASchedule, mobjCCAScheduleYear) Then
                Return (False)
            End If
        Else
            If Not mgrGXCCASchedule.CheckCCASchedule(mobjCCASchedule) Then
                Return (False)
            End If
        End If

        Return True

    End Function


    Private Function ValidateObjects() As Boolean

        ' Values are mapped before checking so the check sees what is on screen. The held objects
        ' therefore change even when validation fails.
        MapFromForm()

        'Validate all object
        If Not CheckCCASchedule() Then
            ' Error 2029210011 is put to the user as a question, and answering Yes lets the save
            ' go ahead. Any other error focuses its field, is shown, and keeps the form open.
            Select Case glbError.ErrorCode
                Case 2029210011
                    If utlMsg.ShowConfirmation(glbError.ErrorCode, "", "", "") <> System.Windows.Forms.DialogResult.Yes Then
                        Return (False)
                    End If

                Case Else
                    SetErrorFocus()
                    glbError.ShowError()
                    Return (False)
            End Select
        End If

        ' Setting OK and clearing the dirty flag here keeps FormClosing from prompting again when
        ' Close runs.
        DialogResult = Windows.Forms.DialogResult.OK
        mblnDirty = False

        Return (True)

    End Function

#End Region

#Region " Event Procedures "

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Validation and closing run under the neutral culture, and the normal culture is restored
        ' afterwards whether or not the form closed.
        glbCulture.SetCultureNeutral()

        If ValidateObjects() Then Close()

        glbCulture.SetCultureNormal()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()

    End Sub

    Private Sub Dirty() Handles txtBeginningBalance.agxMadeDirty, txtUserCCARate.agxMadeDirty, txtMaxCCARate.agxMadeDirty

        mblnDirty = True

    End Sub

    Private Sub frmCapitalCostAllowanceEdit101_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' With unsaved edits, Yes validates and keeps the form open if validation fails. No closes
        ' without mapping the edits. Cancel keeps the form open.
        If mblnDirty Then
            BringToFront()

            Select Case utlMsg.ShowSaveConfirmation
                Case DialogResult.Yes
                    If Not ValidateObjects() Then e.Cancel = True
                Case DialogResult.No
                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        Else
            ' A clean cancel clears any error left over from an earlier failed save.
            If DialogResult = Windows.Forms.DialogResult.Cancel Then
                glbError.ClearError()
            End If
        End If

    End Sub

    Private Sub txtRate_Leave(sender As Object, e As EventArgs) Handles txtMaxCCARate.Leave, txtUserCCARate.Leave

        ' Committing the typed text first lets the clamping below see what the user entered. An
        ' empty box becomes 0, 150 becomes 100 with a beep, and -5 becomes 0 with a beep.
        Dim ctlRateBox As C1.Win.C1Input.C1TextBox = DirectCast(sender, C1.Win.C1Input.C1TextBox)
        ctlRateBox.UpdateValueWithCurrentText()

        If ctlRateBox.ValueIsDbNull Then
            ctlRateBox.Value = 0D
        End If

        If CDec(ctlRateBox.Value) < 0 Then
            Beep()
            ctlRateBox.Value = 0D
        ElseIf CDec(ctlRateBox.Value) > 100 Then
            Beep()
            ctlRateBox.Value = 100D
        End If

    End Sub

#End Region

End Class
