' Moves an employee record between this edit form's controls and its in-memory employee object
' plus three detail lists (pay types, benefits and deductions), and saves it through the employees
' manager. MapToForm fills the scalar controls, rebuilds each grid from its list and then clears
' the dirty flag, while MapFromForm does the reverse and rebuilds each list from the grid rows.
' SaveData commits any pending edits, maps the form back, checks RL1 numbers, and then inserts or
' updates depending on the edit mode; on failure it moves focus to the field named by the error.
' Closing the form offers to save when it is dirty, and choosing the "QC" tax table shows or hides
' the RL1 controls.
Imports GARDENIA.Application
Imports GARDENIA.Error

Partial Friend Class frmEmployeeEdit
    Inherits frmBase

    ''' <summary>
    ''' Loads every control from mobjEmployee and the three detail lists; the grids are rebuilt
    ''' before RefreshForm, and the dirty flag is reset last.
    ''' </summary>
    Private Sub MapToForm()

        ' The birth and hire dates are loaded only in edit mode; in any other mode these two
        ' controls keep whatever value they already had.
        If mintEditMode = glbConstants.genmEditMode.intEdit Then
            txtDateOfBirth.AEValue = mobjEmployee.DateOfBirth
            txtDateHired.AEValue = mobjEmployee.DateHired
        End If

        ctxtEmployeeNumber.Value = mobjEmployee.EmployeeNumber
        ctxtTag.Value = mobjEmployee.Tag
        txtJobTitle.Value = mobjEmployee.JobTitle
        ctxtLastName.Value = mobjEmployee.LastName
        ctxtFirstName.Value = mobjEmployee.FirstName
        ctxtMiddleInitial.Value = mobjEmployee.MiddleInitial
        ctxtAddress1.Value = mobjEmployee.Address1
        ctxtAddress2.Value = mobjEmployee.Address2
        ctxtTown.Value = mobjEmployee.City
        cboProvince.AEValue = mobjEmployee.Province
        ctxtPostalCode.Value = mobjEmployee.PostalCode
        ctxtPhone.agxValue = mobjEmployee.PhoneNumber
        ctxtFax.agxValue = mobjEmployee.FaxNumber
        ctxtSIN.agxValue = mobjEmployee.SIN
        txtSINExpiryDate.AEValue = mobjEmployee.SINExpiryDate
        cboStatus.AEValue = mobjEmployee.Status
        cboPayCycle.AEValue = mobjEmployee.PayCycle
        ctxtTD1ClaimF.Value = mobjEmployee.TD1ClaimFederal
        ctxtTD1ClaimP.Value = mobjEmployee.TD1ClaimProvincial
        ' WCBRate is held as a fraction and shown as a percentage, so 0.0175 appears as 1.75;
        ' MapFromForm divides by 100 to reverse this.
        ctxWCBRate.Value = mobjEmployee.WCBRate * 100D
        cboTaxTable.AEValue = mobjEmployee.TaxTable
        ctxtAccruedVacationPay.Value = mobjEmployee.AccruedVacationPay
        cboRetainVacationPay.AEValue = mobjEmployee.RetainVacationPay
        bizVacExpAcct.AEValue = mobjEmployee.VacationPayExpenseAccountID
        ctxtAccruedAdvances.Value = mobjEmployee.AccruedAdvances

        chkVacationOnVacationPay.Checked = mobjEmployee.VacationOnVacationPay

        txtDateTerminated.AEValue = mobjEmployee.DateTerminated
        ' The RL1 box O source is shown only for the "QC" tax table; for any other table the combo
        ' is set to an empty string.
        cboRL1BoxOSource.AEValue = If(mobjEmployee.TaxTable = "QC", mobjEmployee.RL1BoxOSource, String.Empty)
        ctxtRPPRegistrationNumber.Value = mobjEmployee.RPPRegistrationNumber
        cboT4Box45.AEValue = mobjEmployee.T4Box45
        cboT4Box29.AEValue = mobjEmployee.T4Box29

        MapToPayTypesGrid()
        MapToBenefitsGrid()
        MapToDeductionsGrid()

        RefreshForm()

        ' Cleared after all the assignments above so that loading the record does not leave the
        ' form marked as modified.
        mobjDirtyHelper.IsDirty = False


    End Sub
    ''' <summary>
    ''' Sizes the grid to the list, fills rows in list order starting at agxFirstRow, then sorts
    ''' ascending on column 1, so the final row order need not match the list order; redraw stays
    ''' off while this runs.
    ''' </summary>
    Private Sub MapToPayTypesGrid()

        flxPayTypes.agxRedrawOff()
        flxPayTypes.agxSetRowCount(mlstPayTypes.Count)

        Dim intListCount As Integer

        intListCount = flxPayTypes.agxFirstRow
        For Each objPayType As clsGXEmployeePayTypes In mlstPayTypes
            MapToPayTypesGrid(intListCount, objPayType)
            intListCount = intListCount + 1
        Next
        flxPayTypes.agxSort(C1.Win.C1FlexGrid.SortFlags.Ascending, 1)
        flxPayTypes.agxRedrawOn()

    End Sub

    ''' <summary>
    ''' Writes one pay type into a row; the amount is computed rather than stored, so a quantity of
    ''' 40 at a rate of 15.50 shows 620.
    ''' </summary>
    Private Sub MapToPayTypesGrid(intRow As Integer, ByRef obj As clsGXEmployeePayTypes)

        flxPayTypes(intRow, menmColsPay.intPayTypeID) = obj.PayTypeID
        flxPayTypes(intRow, menmColsPay.intPayTypeName) = obj.GetPayType.Description
        flxPayTypes(intRow, menmColsPay.intQuantity) = obj.Quantity
        flxPayTypes(intRow, menmColsPay.intRate) = obj.Rate
        flxPayTypes(intRow, menmColsPay.intAmount) = obj.Quantity * obj.Rate
        flxPayTypes(intRow, menmColsPay.intRL1BoxOSource) = obj.RL1BoxOSource

    End Sub
    ''' <summary>
    ''' Rebuilds the benefits grid the same way as the pay types grid: fill in list order, then sort
    ''' on column 1.
    ''' </summary>
    Private Sub MapToBenefitsGrid()

        flxBenefits.agxRedrawOff()
        flxBenefits.agxSetRowCount(mlstBenefits.Count)

        Dim intListCount As Integer

        intListCount = flxBenefits.agxFirstRow
        For Each objBenefit As clsGXEmployeeBenefits In mlstBenefits
            MapToBenefitsGrid(intListCount, objBenefit)
            intListCount = intListCount + 1
        Next
        flxBenefits.agxSort(C1.Win.C1FlexGrid.SortFlags.Ascending, 1)
        flxBenefits.agxRedrawOn()

    End Sub

    ''' <summary>
    ''' Writes one benefit row; the name cell comes from the linked benefit's description.
    ''' </summary>
    Private Sub MapToBenefitsGrid(intRow As Integer, ByRef obj As clsGXEmployeeBenefits)

        flxBenefits(intRow, menmColsBen.intBenefitID) = obj.BenefitID
        flxBenefits(intRow, menmColsBen.intBenefitName) = obj.GetBenefit.Description
        flxBenefits(intRow, menmColsBen.intAmount) = obj.Amount

    End Sub
    ''' <summary>
    ''' Rebuilds the deductions grid the same way as the other two grids.
    ''' </summary>
    Private Sub MapToDeductionsGrid()

        flxDeductions.agxRedrawOff()
        flxDeductions.agxSetRowCount(mlstDeductions.Count)

        Dim intListCount As Integer

        intListCount = flxDeductions.agxFirstRow
        For Each objDeduction As clsGXEmployeeDeductions In mlstDeductions
            MapToDeductionsGrid(intListCount, objDeduction)
            intListCount = intListCount + 1
        Next
        flxDeductions.agxSort(C1.Win.C1FlexGrid.SortFlags.Ascending, 1)
        flxDeductions.agxRedrawOn()

    End Sub

    ''' <summary>
    ''' A deduction keeps its percent and its flat amount in one shared amount column, and the
    ''' calculation type column records which one the cell holds.
    ''' </summary>
    Private Sub MapToDeductionsGrid(intRow As Integer, ByRef obj As clsGXEmployeeDeductions)

        flxDeductions(intRow, menmColsDed.intDeductionID) = obj.DeductionID
        flxDeductions(intRow, menmColsDed.intDeductionName) = obj.GetDeduction.Description

        ' Only a positive Percent counts as a percentage deduction; a Percent of 0 with an Amount
        ' of 25 shows as type Amount with 25.
        If obj.Percent > 0 Then
            flxDeductions(intRow, menmColsDed.intCalculationType) = mgrGXStatic.genmDeductionCalculationType.Percent
            flxDeductions(intRow, menmColsDed.intAmount) = obj.Percent
        Else
            flxDeductions(intRow, menmColsDed.intCalculationType) = mgrGXStatic.genmDeductionCalculationType.Amount
            flxDeductions(intRow, menmColsDed.intAmount) = obj.Amount
        End If

    End Sub

    ''' <summary>
    ''' Copies the controls back onto mobjEmployee; empty text controls become "" and empty numeric
    ''' ones become 0, while combo values are copied as they are; each detail list is then rebuilt
    ''' from its grid.
    ''' </summary>
    Private Sub MapFromForm()

        mobjEmployee.EmployeeNumber = IIf(ctxtEmployeeNumber.ValueIsDbNull, "", ctxtEmployeeNumber.Value)
        mobjEmployee.Tag = IIf(ctxtTag.ValueIsDbNull, "", ctxtTag.Value)
        mobjEmployee.JobTitle = IIf(txtJobTitle.ValueIsDbNull, "", txtJobTitle.Value)
        mobjEmployee.LastName = IIf(ctxtLastName.ValueIsDbNull, "", ctxtLastName.Value)
        mobjEmployee.FirstName = IIf(ctxtFirstName.ValueIsDbNull, "", ctxtFirstName.Value)
        mobjEmployee.MiddleInitial = IIf(ctxtMiddleInitial.ValueIsDbNull, "", ctxtMiddleInitial.Value)
        mobjEmployee.Address1 = IIf(ctxtAddress1.ValueIsDbNull, "", ctxtAddress1.Value)
        mobjEmployee.Address2 = IIf(ctxtAddress2.ValueIsDbNull, "", ctxtAddress2.Value)
        mobjEmployee.City = IIf(ctxtTown.ValueIsDbNull, "", ctxtTown.Value)
        mobjEmployee.Province = cboProvince.AEValue
        mobjEmployee.PostalCode = IIf(ctxtPostalCode.ValueIsDbNull, String.Empty, ctxtPostalCode.Value)
        mobjEmployee.FaxNumber = ctxtFax.agxValue
        mobjEmployee.PhoneNumber = ctxtPhone.agxValue
        mobjEmployee.SIN = ctxtSIN.agxValue
        mobjEmployee.Status = cboStatus.AEValue
        mobjEmployee.SINExpiryDate = txtSINExpiryDate.AEValue
        mobjEmployee.DateOfBirth = txtDateOfBirth.AEValue
        mobjEmployee.DateHired = txtDateHired.AEValue
        mobjEmployee.DateTerminated = txtDateTerminated.AEValue
        mobjEmployee.PayCycle = cboPayCycle.AEValue
        mobjEmployee.TD1ClaimFederal = IIf(ctxtTD1ClaimF.ValueIsDbNull, 0, ctxtTD1ClaimF.Value)
        mobjEmployee.TD1ClaimProvincial = IIf(ctxtTD1ClaimP.ValueIsDbNull, 0, ctxtTD1ClaimP.Value)
        ' Reverses the percentage display: an entry of 1.75 is stored as 0.0175, and an empty
        ' entry is stored as 0.
        mobjEmployee.WCBRate = If(ctxWCBRate.ValueIsDbNull, 0D, CDec(ctxWCBRate.Value) / 100D)
        mobjEmployee.TaxTable = cboTaxTable.AEValue
        mobjEmployee.AccruedVacationPay = IIf(ctxtAccruedVacationPay.ValueIsDbNull, 0, ctxtAccruedVacationPay.Value)
        mobjEmployee.RetainVacationPay = cboRetainVacationPay.AEValue
        mobjEmployee.VacationPayExpenseAccountID = bizVacExpAcct.AEValue
        mobjEmployee.AccruedAdvances = IIf(ctxtAccruedAdvances.ValueIsDbNull, 0, ctxtAccruedAdvances.Value)

        mobjEmployee.VacationOnVacationPay = chkVacationOnVacationPay.Checked

        mobjEmployee.RL1BoxOSource = cboRL1BoxOSource.AEValue
        mobjEmployee.T4Box45 = cboT4Box45.AEValue
        mobjEmployee.T4Box29 = cboT4Box29.AEValue
        mobjEmployee.RPPRegistrationNumber = IIf(ctxtRPPRegistrationNumber.ValueIsDbNull, "", ctxtRPPRegistrationNumber.Value)

        MapFromPayTypesGrid()
        MapFromBenefitsGrid()
        MapFromDeductionsGrid()

    End Sub

    ''' <summary>
    ''' Replaces the list with a new one on each call, so rows removed from the grid also drop out
    ''' of the list passed to the manager.
    ''' </summary>
    Private Sub MapFromPayTypesGrid()

        mlstPayTypes = New List(Of clsGXEmployeePayTypes)

        For intListCount As Integer = flxPayTypes.agxFirstRow To flxPayTypes.agxRowCount
            ' If the cell's user data holds a ValueTuple(Of Boolean, Object), its second item is
            ' taken as the RL1 box O source instead of the cell value.
            Dim objRL1BoxOSource As Object = flxPayTypes.GetUserData(intListCount, menmColsPay.intRL1BoxOSource)
            mlstPayTypes.Add(New clsGXEmployeePayTypes With {
                                 .PayTypeID = flxPayTypes(intListCount, menmColsPay.intPayTypeID),
                                 .Quantity = flxPayTypes(intListCount, menmColsPay.intQuantity),
                                 .Rate = flxPayTypes(intListCount, menmColsPay.intRate),
                                 .RL1BoxOSource = If(TypeOf objRL1BoxOSource Is ValueTuple(Of Boolean, Object),
                                                     CType(objRL1BoxOSource, ValueTuple(Of Boolean, Object)).Item2,
                                                     flxPayTypes(intListCount, menmColsPay.intRL1BoxOSource))})
        Next


    End Sub

    ''' <summary>
    ''' Rebuilds the benefits list from scratch, reading only the ID and amount cells of each row.
    ''' </summary>
    Private Sub MapFromBenefitsGrid()

        mlstBenefits = New List(Of clsGXEmployeeBenefits)

        For intListCount As Integer = flxBenefits.agxFirstRow To flxBenefits.agxRowCount
            mlstBenefits.Add(New clsGXEmployeeBenefits With {
                                 .BenefitID = flxBenefits(intListCount, menmColsBen.intBenefitID),
                                 .Amount = flxBenefits(intListCount, menmColsBen.intAmount)})
        Next

    End Sub
    ''' <summary>
    ''' Rebuilds the deductions list; each row sets exactly one of Percent or Amount, and the other
    ''' is set to 0.
    ''' </summary>
    Private Sub MapFromDeductionsGrid()

        mlstDeductions = New List(Of clsGXEmployeeDeductions)

        For intListCount As Integer = flxDeductions.agxFirstRow To flxDeductions.agxRowCount

            ' The calculation type cell decides where the shared amount goes, so type Percent with
            ' a value of 5 gives Percent 5 and Amount 0, the inverse of MapToDeductionsGrid.
            Dim blnPercent As Boolean = CInt(flxDeductions(intListCount, menmColsDed.intCalculationType)) = mgrGXStatic.genmDeductionCalculationType.Percent

            mlstDeductions.Add(New clsGXEmployeeDeductions With {
                                 .DeductionID = flxDeductions(intListCount, menmColsDed.intDeductionID),
                                 .Percent = If(blnPercent, flxDeductions(intListCount, menmColsDed.intAmount), 0),
                                 .Amount = If(Not blnPercent, flxDeductions(intListCount, menmColsDed.intAmount), 0)})
        Next

    End Sub

    Private Sub RefreshForm()

        ' Shows the last RL1 number, or a message text when there is none; with three numbers it
        ' shows the last one followed by the "more" message formatted with 2.
        lblRL1Numbers.Text = If(mlstRL1Numbers.Any, mlstRL1Numbers.Last.RL1Number, utlMsg.GetString(utlMsgBase.frmEmployeeEdit.lblRL1Numbers, "", "", "")) & If(mlstRL1Numbers.Count > 1, " " & utlMsg.GetString(utlMsgBase.frmEmployeeEdit.RL1NumbersMore, CStr(mlstRL1Numbers.Count - 1), "", ""), String.Empty)

    End Sub

    ''' <summary>
    ''' Returns True only when every commit, the RL1 check and the insert or update all succeed, and
    ''' only then clears the dirty flag.
    ''' </summary>
    Private Function SaveData() As Boolean

        ' Commits the value still being edited in the focused control first, so that a half-typed
        ' entry is included in the save.
        If TypeOf Me.ActiveControl Is IAEInputControl Then
            If Not DirectCast(Me.ActiveControl, IAEInputControl).agxCommitChange Then
                glbError.ShowError()
                Return False
            End If
        End If

        ' A failed grid commit stops the save without calling ShowError here.
        If Not flxPayTypes.agxCommitChange Then
            Return False
        End If

        If Not flxBenefits.agxCommitChange Then
            Return False
        End If

        If Not flxDeductions.agxCommitChange Then
            Return False
        End If

        ' Cleared before the manager calls so that ErrorField, used by SetErrorFocus, refers to
        ' this save attempt.
        glbError.ClearError()

        Select Case mintEditMode

            Case glbConstants.genmEditMode.intNew

                ' New mode maps onto a fresh object; the other branch maps onto the loaded object,
                ' so any properties not on the form keep their values.
                mobjEmployee = New clsGXEmployees

                MapFromForm()

                ' On a failed RL1 check the RL1 label gets focus and no error is shown here.
                If Not mgrGXEmployees.CheckRL1Number(mobjEmployee, mlstRL1Numbers) Then
                    lblRL1Number.Focus()
                    Return False
                End If

                If Not mgrGXEmployees.InsertEmployee(mobjEmployee, mlstPayTypes, mlstBenefits, mlstDeductions, mlstRL1Numbers) Then
                    glbError.ShowError()
                    SetErrorFocus()
                    Return False
                End If

            Case Else

                MapFromForm()

                If Not mgrGXEmployees.CheckRL1Number(mobjEmployee, mlstRL1Numbers) Then
                    lblRL1Number.Focus()
                    Return False
                End If

                If Not mgrGXEmployees.UpdateEmployee(mobjEmployee, mlstPayTypes, mlstBenefits, mlstDeductions, mlstRL1Numbers) Then
                    glbError.ShowError()
                    SetErrorFocus()
                    Return False
                End If

        End Select

        ' Warnings are shown only after a successful insert or update.
        mgrGXEmployees.ShowInsertUpdateWarnings(mobjEmployee)

        mobjDirtyHelper.IsDirty = False

        Return True

    End Function

    ''' <summary>
    ''' Maps glbError.ErrorField to a tab and a control; an unmatched field leaves the focus as it
    ''' is, and exceptions are swallowed.
    ''' </summary>
    Private Sub SetErrorFocus()

        Try

            Select Case glbError.ErrorField

                Case clsGXEmployees.menmFields.EmployeeNumber
                    Me.tabMain.SelectedTab = tbpPersonal
                    ctxtEmployeeNumber.Focus()

                Case clsGXEmployees.menmFields.Tag
                    Me.tabMain.SelectedTab = tbpPersonal
                    ' For a Tag error, the field is also reset to "GEN" before it gets focus.
                    ctxtTag.Value = "GEN"
                    ctxtTag.Focus()

                Case clsGXEmployees.menmFields.JobTitle
                    Me.tabMain.SelectedTab = tbpPersonal
                    txtJobTitle.Focus()

                Case clsGXEmployees.menmFields.LastName
                    Me.tabMain.SelectedTab = tbpPersonal
                    ctxtLastName.Focus()

                Case clsGXEmployees.menmFields.FirstName
                    Me.tabMain.SelectedTab = tbpPersonal
                    ctxtFirstName.Focus()

                Case clsGXEmployees.menmFields.SIN
                    Me.tabMain.SelectedTab = tbpPersonal
                    ctxtSIN.Focus()

                Case clsGXEmployees.menmFields.DateOfBirth
                    Me.tabMain.SelectedTab = tbpPersonal
                    txtDateOfBirth.Focus()

                Case clsGXEmployees.menmFields.DateHired
                    Me.tabMain.SelectedTab = tbpPayroll
                    txtDateHired.Focus()

                Case clsGXEmployees.menmFields.VacationPayExpenseAccountID
                    Me.tabMain.SelectedTab = tbpPayroll
                    bizVacExpAcct.Focus()

                Case clsGXEmployees.menmFields.DateTerminated
                    Me.tabMain.SelectedTab = tbpPayroll
                    txtDateTerminated.Focus()

                Case clsGXEmployees.menmFields.WCBRate
                    Me.tabMain.SelectedTab = tbpPayroll
                    ctxWCBRate.Focus()

                Case clsGXEmployees.menmFields.T4Box29
                    Me.tabMain.SelectedTab = tbpPayroll
                    cboT4Box29.Focus()

                Case clsGXEmployees.menmFields.RL1BoxOSource
                    Me.tabMain.SelectedTab = tbpPayroll
                    cboRL1BoxOSource.Focus()

                ' Errors in the detail grids select the cheque tab and focus the whole grid, not a
                ' specific cell.
                Case clsGXEmployeePayTypes.menmFields.Quantity
                    Me.tabMain.SelectedTab = tbpCheque
                    flxPayTypes.Focus()

                Case clsGXEmployeeDeductions.menmFields.Amount
                    Me.tabMain.SelectedTab = tbpCheque
                    flxDeductions.Focus()

                Case clsGXEmployeeBenefits.menmFields.Amount
                    Me.tabMain.SelectedTab = tbpCheque
                    flxBenefits.Focus()

            End Select

        Catch
            'Safely ignore errors from setting focus.
        End Try

    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing

        ' The handler is declared with CancelEventArgs, but FormClosing supplies
        ' FormClosingEventArgs, so this cast gives access to CloseReason.
        Select Case CType(e, System.Windows.Forms.FormClosingEventArgs).CloseReason

            Case System.Windows.Forms.CloseReason.MdiFormClosing
                ' When the MDI parent is closing, this form always refuses to close.
                e.Cancel = True

            Case Else
                ' Cancel keeps the form open, No closes it without saving, and Yes closes it only
                ' if SaveData succeeds, setting DialogResult to OK.
                If mobjDirtyHelper.IsDirty Then
                    Dim intResponse As System.Windows.Forms.DialogResult
                    Me.BringToFront()
                    intResponse = utlMsg.ShowSaveConfirmation()
                    Select Case intResponse
                        Case System.Windows.Forms.DialogResult.Cancel
                            e.Cancel = True
                        Case System.Windows.Forms.DialogResult.Yes
                            If Not SaveData() Then
                                e.Cancel = True
                            Else
                                DialogResult = System.Windows.Forms.DialogResult.OK
                            End If
                        Case System.Windows.Forms.DialogResult.No
                    End Select
                End If

        End Select


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' A successful save has already cleared the dirty flag, so the Close call below does not
        ' prompt again.
        If SaveData() Then
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Form_Closing still asks to save if there are unsaved edits.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub cboTaxTable_AEModified(sender As Object, e As EventArgs) Handles cboTaxTable.AEModified

        ' The tip is skipped while mblnLoading is set, so loading a "QC" employee shows the RL1
        ' controls without the tip.
        If cboTaxTable.AEValue = "QC" Then
            If Not mblnLoading Then
                mgrGXTip.Show(utlMsgBase.Tips.TipPrEmpQuebecTaxTable, "")
            End If
            SetRL1Visibility(True)
        Else
            SetRL1Visibility(False)
        End If


    End Sub

    ''' <summary>
    ''' Hiding the RL1 column adds its width to the name column, so the grid's total width stays the
    ''' same.
    ''' </summary>
    Private Sub SetRL1Visibility(blnVisible As Boolean)

        lblRL1Number.Visible = blnVisible
        lblRL1Numbers.Visible = blnVisible
        lblRL1BoxOSource.Visible = blnVisible
        lblRL1BoxOSourceLong.Visible = blnVisible
        cboRL1BoxOSource.Visible = blnVisible
        flxPayTypes.Cols.Item(menmColsPay.intRL1BoxOSource).Visible = blnVisible
        flxPayTypes.Cols.Item(menmColsPay.intPayTypeName).Width = mcintColWidthPayTypeName + If(blnVisible, 0, mcintColWidthRL1BoxOSource)
    End Sub

    Private Sub btnAddPayType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddPayType.Click

        Dim objPicker As New frmPicker
        Dim lstCurrentIDs As New List(Of String)
        Dim objPayType As clsGXEmployeePayTypes

        ' The IDs already in the grid are passed to the picker along with the picker type.
        For intListCount As Integer = flxPayTypes.agxFirstRow To flxPayTypes.agxLastRow
            lstCurrentIDs.Add(flxPayTypes(intListCount, menmColsPay.intPayTypeID))
        Next

        If Not objPicker.InitializeForm(frmPicker.menmPickerType.PayTypes, False, True, lstCurrentIDs) Then
            glbError.ShowError()
            Exit Sub
        End If

        If objPicker.ShowDialog() = Windows.Forms.DialogResult.OK Then

            For Each objItem As GARDENIA.AEListItemString In objPicker.SelectedItems

                objPayType = New clsGXEmployeePayTypes With {
                    .PayTypeID = objItem.ID}

                ' Only pay types whose RL1Box is "O" get a source; they take the employee-level
                ' combo value when it exists in the static RL1 box O source list, and an empty
                ' string otherwise.
                If mcdicPayTypes(objPayType.PayTypeID).RL1Box = "O" Then
                    If mgrGXStatic.StExists(mgrGXStatic.genmSStatic.RL1BoxOSource, cboRL1BoxOSource.AEValue) Then
                        objPayType.RL1BoxOSource = cboRL1BoxOSource.AEValue
                    Else
                        objPayType.RL1BoxOSource = String.Empty
                    End If
                End If

                ' Each picked item is appended as the last row, and the whole grid is sorted again
                ' once the loop finishes.
                flxPayTypes.agxAddRow()
                MapToPayTypesGrid(flxPayTypes.Rows.Count - 1, objPayType)
            Next
            flxPayTypes.agxSort(C1.Win.C1FlexGrid.SortFlags.Ascending, 1)
        End If

        ' Runs whether or not the picker returned OK.
        EnableGridDelete()

    End Sub

    Private Sub btnAddBenefit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddBenefit.Click

        Dim objPicker As New frmPicker
        Dim lstCurrentIDs As New List(Of String)
        Dim objBenefit As clsGXEmployeeBenefits

        ' Collects the benefit IDs already in the grid to pass to the picker.
        For intListCount As Integer = flxBenefits.agxFirstRow To flxBenefits.agxLastRow
            lstCurrentIDs.Add(flxBenefits(intListCount, menmColsBen.intBenefitID))
        Next

        If Not objPicker.InitializeForm(frmPicker.menmPickerType.Benefits, False, True, lstCurrentIDs) Then
            glbError.ShowError()
            Exit Sub
        End If

        If objPicker.ShowDialog() = Windows.Forms.DialogResult.OK Then
            For Each objItem As GARDENIA.AEListItemString In objPicker.SelectedItems
                objBenefit = New clsGXEmployeeBenefits With {
                    .BenefitID = objItem.ID}
                ' Appends each picked benefit as the last row with no amount set, then the grid is
                ' sorted once after the loop.
                flxBenefits.agxAddRow()
                MapToBenefitsGrid(flxBenefits.Rows.Count - 1, objBenefit)
            Next
            flxBenefits.agxSort(C1.Win.C1FlexGrid.SortFlags.Ascending, 1)
        End If

        EnableGridDelete()

    End Sub


End Class
