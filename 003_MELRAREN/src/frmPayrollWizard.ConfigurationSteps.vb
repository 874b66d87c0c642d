' Runs the payroll wizard's setup steps for pay types, benefits, deductions and employees, and
' then the steps that edit the shared payroll settings: accounts, remittances, pay cycle and
' vacation. Each list step keeps a module list beside a grid, where grid row n maps to list item
' n-1. Edits go through a modal dialog, deletes go through a manager call, and the grid and
' buttons are refreshed afterwards. The settings steps all map controls into the one
' mobjPayrollSettings object and save it through mgrGXPayrollSettings. They share mobjDirty, so
' each step's Handle function must run before the user leaves the step.
Imports AEUI.General
Imports GARDENIA.Extensions

Partial Friend Class frmPayrollWizard
    Inherits frmBase
    Implements IAEForm

#Region " Section 3 - Configure Pay Types, Benefits, Deductions, and Employees "

#Region " Pay Types "

    Private Sub btnPayTypeDelete_Click(sender As Object, e As EventArgs) Handles btnPayTypeDelete.Click

        ' Nothing is touched unless the user answers Yes; any other answer leaves the list and the
        ' grid as they were.
        If utlMsg.ShowConfirmation(utlMsgBase.Payroll.ConfirmPayTypeDelete, "", "", "") <> DialogResult.Yes Then Exit Sub

        ' Get the selected PayType from the list
        Dim lobjPayType As clsGXPayTypes = malPayTypes(cflxPayTypes.Row - 1)

        ' The manager delete runs first, so a failed delete shows the stored error and keeps the
        ' list and the grid in step with what is still stored.
        If Not mgrGXPayTypes.DeletePayType(lobjPayType) Then
            glbError.ShowError()
            Exit Sub
        End If

        ' The list item is removed before the grid row, and both use the same selected position,
        ' so the Row - 1 mapping still holds for the rows that remain.
        malPayTypes.Remove(lobjPayType)
        cflxPayTypes.Rows.Remove(cflxPayTypes.Row)

        EnableGridButtons()
    End Sub

    Private Sub btnPayTypeEdit_Click(sender As Object, e As EventArgs) Handles btnPayTypeEdit.Click

        Call PayTypeEdit()
    End Sub

    Private Sub cflxPayTypes_DoubleClick(sender As Object, e As EventArgs) Handles cflxPayTypes.DoubleClick

        ' Runs only when the grid has more than one row, because row 0 has no list item (grid row
        ' n maps to item n-1).
        If cflxPayTypes.Rows.Count <> 1 Then
            Call PayTypeEdit()
        End If
    End Sub

    Private Sub PayTypeEdit()
        ' The dialog edits a clone, so cancelling leaves the list's object unchanged; only OK
        ' swaps the edited copy into the list.
        Dim lfrmPayType As New frmPayTypeEdit
        ' Get the selected PayType from the list and clone the data
        Dim lobjPayType As clsGXPayTypes = malPayTypes(cflxPayTypes.Row - 1)
        lfrmPayType.PayTypeData = lobjPayType.Clone
        lfrmPayType.Text = utlMsg.GetString(utlMsgBase.Payroll.EditPayTypeCaption, "", "", "")
        If lfrmPayType.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The list slot is replaced rather than updated in place, and SetPayTypeGrid then
            ' redraws only the selected row from the same object.
            malPayTypes(cflxPayTypes.Row - 1) = lfrmPayType.PayTypeData
            SetPayTypeGrid(cflxPayTypes.Row, lfrmPayType.PayTypeData)

            ' Column 1 of the row is refreshed separately so its active marker follows the edited
            ' IsActive flag.
            utlForm.FlxSetCellIsActive(cflxPayTypes, cflxPayTypes.Row, 1, lfrmPayType.PayTypeData.IsActive)

        End If
    End Sub

#End Region

#Region " Payroll Benefits "

    ''' <summary>
    ''' Adds a benefit: on OK, the new object is appended to the list and the whole grid is refilled
    ''' from the list.
    ''' </summary>
    Private Sub btnBenefitAdd_Click(sender As Object, e As EventArgs) Handles btnBenefitAdd.Click
        Dim lfrmBenefit As New frmBenefitEdit
        lfrmBenefit.Text = utlMsg.GetString(utlMsgBase.Payroll.AddBenefitCaption, "", "", "")
        If lfrmBenefit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim lobjBenefit As clsGXBenefits = lfrmBenefit.BenefitsData
            malBenefits.Add(lobjBenefit)

            Call FillBenefitGrid()
            ' The last grid row is selected after the refill, and the grid buttons are then
            ' re-evaluated for that selection.
            cflxBenefits.Select(cflxBenefits.Rows.Count - 1, 0)
            EnableGridButtons()
        End If
    End Sub

    Private Sub btnBenefitDelete_Click(sender As Object, e As EventArgs) Handles btnBenefitDelete.Click

        ' Follows the same confirm, manager delete, list removal and grid removal order as the pay
        ' type delete.
        If utlMsg.ShowConfirmation(utlMsgBase.Payroll.ConfirmBenefitDelete, "", "", "") <> DialogResult.Yes Then Exit Sub

        ' Get the selected benefit from the list
        Dim lobjBenefit As clsGXBenefits = malBenefits(cflxBenefits.Row - 1)

        If Not mgrGXBenefits.DeleteBenefit(lobjBenefit) Then
            glbError.ShowError()
            Exit Sub
        End If

        malBenefits.Remove(lobjBenefit)
        cflxBenefits.Rows.Remove(cflxBenefits.Row)

        EnableGridButtons()
    End Sub

    Private Sub btnBenefitEdit_Click(sender As Object, e As EventArgs) Handles btnBenefitEdit.Click

        Call BenefitEdit()
    End Sub

    Private Sub cflxBenefits_DoubleClick(sender As Object, e As EventArgs) Handles cflxBenefits.DoubleClick

        ' Opens the edit dialog only when the grid has a row besides row 0, which keeps the Row -
        ' 1 list index valid.
        If cflxBenefits.Rows.Count <> 1 Then
            Call BenefitEdit()
        End If
    End Sub

    Private Sub BenefitEdit()
        ' Works on a clone of the selected benefit; on OK, the list entry, the grid row and the
        ' active cell in column 1 are all refreshed from the returned data.
        Dim lfrmBenefit As New frmBenefitEdit
        ' Get the selected benefit from the list and clone the data
        Dim lobjBenefit As clsGXBenefits = malBenefits(cflxBenefits.Row - 1)
        lfrmBenefit.BenefitsData = lobjBenefit.Clone
        lfrmBenefit.Text = utlMsg.GetString(utlMsgBase.Payroll.EditBenefitCaption, "", "", "")
        If lfrmBenefit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            malBenefits(cflxBenefits.Row - 1) = lfrmBenefit.BenefitsData
            SetBenefitGrid(cflxBenefits.Row, lfrmBenefit.BenefitsData)

            utlForm.FlxSetCellIsActive(cflxBenefits, cflxBenefits.Row, 1, lfrmBenefit.BenefitsData.IsActive)

        End If
    End Sub

#End Region

#Region " Payroll Deductions "

    ''' <summary>
    ''' Adds a deduction the same way as a benefit: append on OK, refill the grid, select the last
    ''' row and update the buttons.
    ''' </summary>
    Private Sub btnDeductionAdd_Click(sender As Object, e As EventArgs) Handles btnDeductionAdd.Click
        Dim lfrmDeduction As New frmDeductionEdit
        lfrmDeduction.Text = utlMsg.GetString(utlMsgBase.Payroll.AddDeductionCaption, "", "", "")
        If lfrmDeduction.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim lobjDeduction As clsGXDeductions = lfrmDeduction.DeductionData
            malDeductions.Add(lobjDeduction)
            Call FillDeductionGrid()
            cflxDeductions.Select(cflxDeductions.Rows.Count - 1, 0)
            EnableGridButtons()
        End If
    End Sub

    Private Sub btnDeductionDelete_Click(sender As Object, e As EventArgs) Handles btnDeductionDelete.Click

        ' The user must confirm first; if the manager delete fails, the error is shown and the
        ' list and grid stay unchanged.
        If utlMsg.ShowConfirmation(utlMsgBase.Payroll.ConfirmDedctionDelete, "", "", "") <> DialogResult.Yes Then Exit Sub

        ' Get the selected deduction from the list
        Dim lobjDeduction As clsGXDeductions = malDeductions(cflxDeductions.Row - 1)

        If Not mgrGXDeductions.DeleteDeduction(lobjDeduction) Then
            glbError.ShowError()
            Exit Sub
        End If

        malDeductions.Remove(lobjDeduction)
        cflxDeductions.Rows.Remove(cflxDeductions.Row)

        EnableGridButtons()
    End Sub

    Private Sub btnDeductionEdit_Click(sender As Object, e As EventArgs) Handles btnDeductionEdit.Click

        Call DeductionEdit()
    End Sub

    Private Sub cflxDeductions_DoubleClick(sender As Object, e As EventArgs) Handles cflxDeductions.DoubleClick

        If cflxDeductions.Rows.Count <> 1 Then
            Call DeductionEdit()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same clone-then-replace pattern as the pay type and benefit edits, so Cancel
    ''' discards all changes made in the dialog.
    ''' </summary>
    Private Sub DeductionEdit()
        Dim lfrmDeduction As New frmDeductionEdit
        ' Get the selected deduction from the list and clone the data
        Dim lobjDeduction As clsGXDeductions = malDeductions(cflxDeductions.Row - 1)
        lfrmDeduction.DeductionData = lobjDeduction.Clone
        lfrmDeduction.Text = utlMsg.GetString(utlMsgBase.Payroll.EditDeductionCaption, "", "", "")
        If lfrmDeduction.ShowDialog() = Windows.Forms.DialogResult.OK Then
            malDeductions(cflxDeductions.Row - 1) = lfrmDeduction.DeductionData
            SetDeductionGrid(cflxDeductions.Row, lfrmDeduction.DeductionData)

            utlForm.FlxSetCellIsActive(cflxDeductions, cflxDeductions.Row, 1, lfrmDeduction.DeductionData.IsActive)

        End If
    End Sub

#End Region

#Region " Payroll Employees "

    ''' <summary>
    ''' Offers to copy an existing employee only when the list is not empty. Cancel aborts, Yes
    ''' opens the picker, and No leaves lstrClone empty so a blank form is opened.
    ''' </summary>
    Private Sub btnEmployeeAdd_Click(sender As Object, e As EventArgs) Handles btnEmployeeAdd.Click

        Dim lstrClone As String = ""
        If mlstEmployees.Count > 0 Then
            Dim mdiResult As DialogResult = utlMsg.ShowMessage(utlMsgBase.Payroll.CloneEmployee, "", "", "", utlMsg.MessageButtons.YesNoCancel, utlMsg.MessageIcons.None)
            If mdiResult = DialogResult.Cancel Then Exit Sub
            If mdiResult = DialogResult.Yes Then
                Dim lfrmPicker As New frmPicker
                lfrmPicker.InitializeForm(frmPicker.menmPickerType.Employees, False, False)
                ' Closing the picker without OK aborts the whole add rather than falling back to a
                ' blank employee.
                If lfrmPicker.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
                lstrClone = lfrmPicker.SelectedID
            End If
        End If
        Dim lfrmEmployee As New frmEmployeeEdit
        ' An empty lstrClone selects a blank form; otherwise the form starts from the employee ID
        ' returned by the picker. If either initialization fails, the method exits without showing
        ' an error.
        If lstrClone.Length = 0 Then
            If Not lfrmEmployee.InitializeForm() Then Exit Sub
        Else
            If Not lfrmEmployee.InitializeFormClone(lstrClone) Then Exit Sub
        End If
        If lfrmEmployee.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The employee returned by the dialog is appended, the grid is refilled from the list,
            ' and the last row is selected.
            mlstEmployees.Add(lfrmEmployee.Employee)
            Call FillEmployeeGrid()
            cflxEmployees.Select(cflxEmployees.Rows.Count - 1, 0)
            EnableGridButtons()
        End If
    End Sub

    Private Sub btnEmployeeDelete_Click(sender As Object, e As EventArgs) Handles btnEmployeeDelete.Click

        ' After confirmation, the employee is deleted through mgrGXEmployees before it leaves the
        ' list and the grid; a failed delete shows the stored error and stops.
        If utlMsg.ShowConfirmation(utlMsgBase.Payroll.ConfirmEmployeeDelete, "", "", "") <> DialogResult.Yes Then Exit Sub

        ' Get the selected employee from the grid
        Dim lobjEmployee As clsGXEmployees = mlstEmployees(cflxEmployees.Row - 1)

        If Not mgrGXEmployees.Delete(lobjEmployee) Then
            glbError.ShowError()
            Exit Sub
        End If

        mlstEmployees.Remove(lobjEmployee)
        cflxEmployees.Rows.Remove(cflxEmployees.Row)

        EnableGridButtons()
    End Sub

    Private Sub btnEmployeeEdit_Click(sender As Object, e As EventArgs) Handles btnEmployeeEdit.Click

        Call EmployeeEdit()
    End Sub

    Private Sub cflxEmployees_DoubleClick(sender As Object, e As EventArgs) Handles cflxEmployees.DoubleClick

        ' Skips the edit when the grid holds only row 0, which has no employee behind it.
        If cflxEmployees.Rows.Count <> 1 Then
            Call EmployeeEdit()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the employee buttons in line with the row the user has just moved to.
    ''' </summary>
    Private Sub cflxEmployees_AfterRowColChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles cflxEmployees.AfterRowColChange
        Call EnableEmployeeGridButtons()
    End Sub

    Private Sub EmployeeEdit()
        ' Column 0 of the selected row holds the employee ID, and the edit form loads its data
        ' from that ID rather than from the list object.
        Dim lstrEmployeeID As String = CType(cflxEmployees(cflxEmployees.Row, 0), String)

        Dim lfrmEmployee As New frmEmployeeEdit

        ' A failed load shows the stored error and never opens the dialog.
        If Not lfrmEmployee.InitializeForm(lstrEmployeeID) Then
            glbError.ShowError()
            Exit Sub
        End If

        If lfrmEmployee.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Replace the selected employee in the list with the edited data
            mlstEmployees(cflxEmployees.Row - 1) = lfrmEmployee.Employee

            'refresh data
            Call SetEmployeeGrid(cflxEmployees.Row, lfrmEmployee.Employee)
            ' Only the edited row is redrawn, and the employee buttons are refreshed because the
            ' edited data may change which buttons apply.
            EnableEmployeeGridButtons()
        End If

    End Sub
    ''' <summary>
    ''' Matches the employee by the ID in column 0 of the selected row rather than by position; Find
    ''' returns Nothing when no list item has that ID.
    ''' </summary>
    Private Function GetCurrentEmployee() As clsGXEmployees
        Return mlstEmployees.Find(Function(x As clsGXEmployees) x.EmployeeID = CStr(cflxEmployees(cflxEmployees.Row, 0)))
    End Function
    Private Sub btnROE_Click(sender As Object, e As EventArgs) Handles btnEmployeeROE.Click
        Dim lfrmROEEdit As New frmROEEdit

        ' The ROE form is initialized with the selected employee; if initialization fails, the
        ' stored error is shown instead of opening the dialog.
        If Not lfrmROEEdit.InitializeForm(GetCurrentEmployee()) Then
            glbError.ShowError()
            Exit Sub
        End If

        lfrmROEEdit.ShowDialog()

    End Sub

    Private Sub btnEmployeeProfile_Click(sender As Object, e As EventArgs) Handles btnEmployeeProfile.Click
        Dim lfrmProfile As New frmEmployeeListingRptDlg
        ' The report is built quietly for the employee ID in column 0, and the viewer opens only
        ' when the report produced content.
        lfrmProfile.ShowReportQuiet(CStr(cflxEmployees(cflxEmployees.Row, 0)))

        If lfrmProfile.ReportViewer.HasContent Then
            lfrmProfile.ReportViewer.Show()
        End If

    End Sub

    Private Sub btnEmployeeYTD_Click(sender As Object, e As EventArgs) Handles btnEmployeeYTD.Click
        Dim lfrmYTD As New frmEmployeeYearToDateRptDlg
        ' Passes the employee ID from column 0 and the value in column 4 of the same row; the
        ' viewer is shown only if there is content.
        lfrmYTD.ShowReportQuiet(CStr(cflxEmployees(cflxEmployees.Row, 0)), CStr(cflxEmployees(cflxEmployees.Row, 4)))

        If lfrmYTD.ReportViewer.HasContent Then
            lfrmYTD.ReportViewer.Show()
        End If
    End Sub
    Private Sub btnEmployeeImport_AEMenuClicked(sender As Object, e As GARDENIA.AEListItemIntegerEventArgs) Handles btnEmployeeImport.AEMenuClicked
        ' Menu item 1 and menu item 2 each broadcast a request to launch a different import
        ' screen; any other item ID does nothing.
        Select Case e.ListItem.ID
            Case 1
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iLaunchScreen, mgrGXObserver.enmObserverLaunch.ImportQuickbooks)
            Case 2
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iLaunchScreen, mgrGXObserver.enmObserverLaunch.ImportSimply)
        End Select
    End Sub
    ''' <summary>
    ''' Subscribes RefreshData to the shared observer's Refresh event. UnRegister must later remove
    ''' the same handler so the observer stops calling this form.
    ''' </summary>
    Private Sub Register()
        Dim lobjObserver As clsObserver = mgrGXObserver.GetObserver
        AddHandler lobjObserver.Refresh, AddressOf Me.RefreshData
    End Sub
    Private Sub UnRegister()
        Dim lobjObserver As clsObserver = mgrGXObserver.GetObserver
        ' RemoveHandler finds the handler because AddressOf Me.RefreshData makes a delegate equal
        ' to the one that was added: same method, same instance.
        RemoveHandler lobjObserver.Refresh, AddressOf Me.RefreshData
    End Sub

    Public Sub RefreshData(ByVal Sender As Object, ByVal Args As ObserverEventArgs)
        ' Sender carries the message as an integer, which is cast back to the observer enum.
        Dim lMessage As mgrGXObserver.enmObserverMessages = CType(CInt(Sender), mgrGXObserver.enmObserverMessages)

        Select Case lMessage
            ' Only the employees-modified message is handled: the list is reloaded, the grid is
            ' refilled, and the buttons are re-evaluated. Other messages are ignored.
            Case mgrGXObserver.enmObserverMessages.iEmployeesModified
                Call GetEmployeeData()
                Call FillEmployeeGrid()
                EnableGridButtons()

        End Select
    End Sub


#End Region

#End Region

#Region " Step 4 - Configure Payroll Accounts "

    Private Sub AccountsLoadCombos()

    End Sub
    ''' <summary>
    ''' Copies the five account IDs from the shared settings object into the account pickers;
    ''' HandleAccounts also uses this to throw away unsaved edits.
    ''' </summary>
    Private Sub AccountsMapToForm()
        With mobjPayrollSettings
            bizBankAcctName.AEValue = .ChequingAccountID
            bizVacLiabAcctName.AEValue = .VacationPayLiabilityAccountID
            bizAdvanceAcctName.AEValue = .AdvancesAccountID
            bizHSFAcctName.AEValue = .HSFAccountID
            bizWCBAcctName.AEValue = .WCBAccountID
        End With
    End Sub
    ''' <summary>
    ''' The reverse of AccountsMapToForm; it runs only inside AccountsSave, so the settings object
    ''' holds screen values only once a save is attempted.
    ''' </summary>
    Private Sub AccountsMapToObject()
        With mobjPayrollSettings
            .ChequingAccountID = bizBankAcctName.AEValue
            .VacationPayLiabilityAccountID = bizVacLiabAcctName.AEValue
            .AdvancesAccountID = bizAdvanceAcctName.AEValue
            .HSFAccountID = bizHSFAcctName.AEValue
            .WCBAccountID = bizWCBAcctName.AEValue
        End With
    End Sub
    ''' <summary>
    ''' Returns False only when the user cancels the save prompt. Yes saves, and any other answer
    ''' reloads the controls from the unchanged settings object and clears the dirty flag. Clean
    ''' steps return True without a prompt.
    ''' </summary>
    Private Function HandleAccounts() As Boolean
        If mobjDirty.IsDirty Then
            Select Case utlMsg.ShowSaveConfirmation()
                Case DialogResult.Cancel
                    Return False
                Case DialogResult.Yes
                    Call AccountsSave()
                Case Else
                    Call AccountsMapToForm()
                    mobjDirty.IsDirty = False
            End Select
        End If
        Return True
    End Function
    Private Sub btnAccountsSave_Click(sender As Object, e As EventArgs) Handles btnAccountsSave.Click
        AccountsSave()
    End Sub
    Private Sub AccountsSave()
        Call AccountsMapToObject()

        ' Every settings save passes the vacation rate count read from the vacation step's option
        ' buttons, whichever step is saving.
        If Not mgrGXPayrollSettings.UpdatePayrollSettings(mobjPayrollSettings, GetNumVacationRatesUsed()) Then
            ' On failure, the shared object is replaced with a clone of the stored settings, so
            ' values mapped in this attempt do not remain in it. The controls keep what the user
            ' typed.
            mobjPayrollSettings = mgrGXPayrollSettings.Settings().Clone()
            glbError.ShowError()
            SetErrorFocus()
            Exit Sub
        End If

        ' The dirty flag and the save button are reset only after a successful update, so a failed
        ' save stays pending.
        mobjDirty.IsDirty = False
        btnAccountsSave.Enabled = False
    End Sub

#End Region

#Region " Step 5 - Configure Remittances "

    Private Sub RemittancesSetControls()
        ' The account number fields accept at most 15 characters and the Quebec account number at
        ' most 16.
        txtAccountNumber.agxMaxLength = 15
        txtQuebecAccountNumber.agxMaxLength = 16
    End Sub
    Private Sub RemittancesLoadCombos()
        ' The frequency combos are filled from two static integer lists; this must happen before
        ' RemittancesMapToForm assigns their values.
        cboRemitFrequency.AESetup(mgrGXStatic.StIList(mgrGXStatic.genmIStatic.RemittanceCRA))
        cboWCBRemitFrequency.AESetup(mgrGXStatic.StIList(mgrGXStatic.genmIStatic.RemittanceWCB))
    End Sub
    ''' <summary>
    ''' Loads the three remittance contacts, both frequencies and both account numbers from the
    ''' shared settings object.
    ''' </summary>
    Private Sub RemittancesMapToForm()
        With mobjPayrollSettings
            bizRemitCardName.AEValue = .CRARemittanceContactID
            bizQuebecRemitCardName.AEValue = .QuebecRemittanceContactID
            bizWCBRemitCardName.AEValue = .WCBRemittanceContactID
            cboRemitFrequency.AEValue = .RemittanceFrequency
            cboWCBRemitFrequency.AEValue = .WCBRemittanceFrequency
            txtAccountNumber.agxText = .AccountNumber
            txtQuebecAccountNumber.agxText = .QuebecAccountNumber
        End With
    End Sub
    Private Sub RemittancesMapToObject()
        With mobjPayrollSettings
            .CRARemittanceContactID = bizRemitCardName.AEValue
            .QuebecRemittanceContactID = bizQuebecRemitCardName.AEValue
            .WCBRemittanceContactID = bizWCBRemitCardName.AEValue
            .RemittanceFrequency = cboRemitFrequency.AEValue
            .WCBRemittanceFrequency = cboWCBRemitFrequency.AEValue
            .AccountNumber = txtAccountNumber.agxText
            .QuebecAccountNumber = txtQuebecAccountNumber.agxText
        End With
    End Sub
    ''' <summary>
    ''' Follows the same three-way rule as HandleAccounts: Cancel blocks, Yes saves, and any other
    ''' answer reverts the controls and clears the dirty flag.
    ''' </summary>
    Private Function HandleRemittances() As Boolean
        If mobjDirty.IsDirty Then
            Select Case utlMsg.ShowSaveConfirmation()
                Case DialogResult.Cancel
                    Return False
                Case DialogResult.Yes
                    Call RemittancesSave()
                Case Else
                    Call RemittancesMapToForm()
                    mobjDirty.IsDirty = False
            End Select
        End If
        Return True
    End Function
    Private Sub btnRemittancesSave_Click(sender As Object, e As EventArgs) Handles btnRemittancesSave.Click
        RemittancesSave()
    End Sub
    Private Sub RemittancesSave()
        Call RemittancesMapToObject()

        ' On a failed update, the settings object is restored from the stored settings, the error
        ' is shown, and focus moves to the reported field.
        If Not mgrGXPayrollSettings.UpdatePayrollSettings(mobjPayrollSettings, GetNumVacationRatesUsed()) Then
            mobjPayrollSettings = mgrGXPayrollSettings.Settings().Clone()
            glbError.ShowError()
            SetErrorFocus()
            Exit Sub
        End If

        mobjDirty.IsDirty = False
        btnRemittancesSave.Enabled = False
    End Sub
    Private Sub txtAccountNumber_Leave(sender As Object, e As EventArgs) Handles txtAccountNumber.Leave
        ' Account numbers are upper-cased when the field loses focus, so the value saved later is
        ' already upper case.
        txtAccountNumber.agxText = UCase(txtAccountNumber.agxText)
    End Sub
    Private Sub txtQuebecAccountNumber_Leave(sender As Object, e As EventArgs) Handles txtQuebecAccountNumber.Leave
        txtQuebecAccountNumber.agxText = UCase(txtQuebecAccountNumber.agxText)
    End Sub

#End Region

#Region " Step 6 - Configure Pay Cycle "

    Private Sub PayCycleLoadCombos()
        ' The preferred pay cycle combo uses a static string list, unlike the remittance combos,
        ' which use integer lists.
        cboPrefCycle.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.PayCycle))
    End Sub
    Private Sub PayCycleMapToForm()
        cboPrefCycle.AEValue = mobjPayrollSettings.PreferredPayCycle
        chkShowPayPeriodOnCheques.Checked = mobjPayrollSettings.ShowPayPeriodOnCheque
        chkShowEmployeeNumberOnCheques.Checked = mobjPayrollSettings.ShowEmployeeNumberOnCheque
        chkPrintPayStubOnly.Checked = mobjPayrollSettings.PrintPayStubOnly
    End Sub
    Private Sub PayCycleMapToObject()
        mobjPayrollSettings.PreferredPayCycle = cboPrefCycle.AEValue
        mobjPayrollSettings.ShowPayPeriodOnCheque = chkShowPayPeriodOnCheques.Checked
        mobjPayrollSettings.ShowEmployeeNumberOnCheque = chkShowEmployeeNumberOnCheques.Checked
        mobjPayrollSettings.PrintPayStubOnly = chkPrintPayStubOnly.Checked
    End Sub
    ''' <summary>
    ''' Guards leaving the pay cycle step in the same way as the other settings steps, returning
    ''' False only on Cancel.
    ''' </summary>
    Private Function HandlePayCycle() As Boolean
        If mobjDirty.IsDirty Then
            Select Case utlMsg.ShowSaveConfirmation()
                Case DialogResult.Cancel
                    Return False
                Case DialogResult.Yes
                    Call PayCycleSave()
                Case Else
                    Call PayCycleMapToForm()
                    mobjDirty.IsDirty = False
            End Select
        End If
        Return True
    End Function
    Private Sub btnPayCycleSave_Click(sender As Object, e As EventArgs) Handles btnPayCycleSave.Click
        PayCycleSave()
    End Sub
    Private Sub PayCycleSave()

        Call PayCycleMapToObject()

        ' Saves the pay cycle and cheque printing options together with the rest of the shared
        ' settings in a single update.
        If Not mgrGXPayrollSettings.UpdatePayrollSettings(mobjPayrollSettings, GetNumVacationRatesUsed()) Then
            mobjPayrollSettings = mgrGXPayrollSettings.Settings().Clone()
            glbError.ShowError()
            SetErrorFocus()
            Exit Sub
        End If

        mobjDirty.IsDirty = False
        btnPayCycleSave.Enabled = False

    End Sub

#End Region

#Region " Step 7 - Configure Vacation "

    Private Sub VacationMapToForm()
        ' A display type of "W" shows rates in weeks; any other stored value falls through to
        ' percent.
        If mobjPayrollSettings.VacationDisplayType = "W" Then
            optWeeks.Checked = True
        Else
            optPercent.Checked = True
        End If
        ' The highest non-zero rate decides how many rates are in use. For example, rates of 0.04,
        ' 0.06 and 0 select optRates2.
        If mobjPayrollSettings.VacationRate3 > 0 Then
            optRates3.Checked = True
        ElseIf mobjPayrollSettings.VacationRate2 > 0 Then
            optRates2.Checked = True
        ElseIf mobjPayrollSettings.VacationRate1 > 0 Then
            optRates1.Checked = True
        Else
            optRates0.Checked = True
        End If
        If optWeeks.Checked Then
            ' In weeks mode, the stored fraction is multiplied by 52 and rounded; for example,
            ' 0.04 times 52 is 2.08, which is passed to utlCmn.Round.
            ctxtRate1.Value = utlCmn.Round(mobjPayrollSettings.VacationRate1 * 52)
            ctxtRate2.Value = utlCmn.Round(mobjPayrollSettings.VacationRate2 * 52)
            ctxtRate3.Value = utlCmn.Round(mobjPayrollSettings.VacationRate3 * 52)
        Else
            ' In percent mode, the value is only scaled by 100, so 0.04 is shown as 4.
            ctxtRate1.Value = mobjPayrollSettings.VacationRate1 * 100
            ctxtRate2.Value = mobjPayrollSettings.VacationRate2 * 100
            ctxtRate3.Value = mobjPayrollSettings.VacationRate3 * 100
        End If
        ctxtYear1.Value = mobjPayrollSettings.VacationStart1
        ctxtYear2.Value = mobjPayrollSettings.VacationStart2
        ctxtYear3.Value = mobjPayrollSettings.VacationStart3
    End Sub
    Private Sub VacationMapToObject()

        If optWeeks.Checked Then
            mobjPayrollSettings.VacationDisplayType = "W"
        Else
            mobjPayrollSettings.VacationDisplayType = "P"
        End If

        ' The divisor matches the multiplier used by VacationMapToForm, so 2 weeks is saved as
        ' 2/52 (about 0.0385) and 4 percent as 0.04.
        Dim lintMult As Integer
        If optWeeks.Checked Then
            lintMult = 52
        Else
            lintMult = 100
        End If
        ' An empty rate field is stored as 0, which VacationMapToForm treats as an unused rate.
        If Not ctxtRate1.ValueIsDbNull Then
            mobjPayrollSettings.VacationRate1 = CType(ctxtRate1.Value, Decimal) / lintMult
        Else
            mobjPayrollSettings.VacationRate1 = 0
        End If
        If Not ctxtRate2.ValueIsDbNull Then
            mobjPayrollSettings.VacationRate2 = CType(ctxtRate2.Value, Decimal) / lintMult
        Else
            mobjPayrollSettings.VacationRate2 = 0
        End If
        If Not ctxtRate3.ValueIsDbNull Then
            mobjPayrollSettings.VacationRate3 = CType(ctxtRate3.Value, Decimal) / lintMult
        Else
            mobjPayrollSettings.VacationRate3 = 0
        End If
        If Not ctxtYear1.ValueIsDbNull Then
            mobjPayrollSettings.VacationStart1 = CType(ctxtYear1.Value, Integer)
        Else
            ' An empty start-year field is stored as Nothing, which becomes the default value of
            ' the property's type.
            mobjPayrollSettings.VacationStart1 = Nothing
        End If
        If Not ctxtYear2.ValueIsDbNull Then
            mobjPayrollSettings.VacationStart2 = CType(ctxtYear2.Value, Integer)
        Else
            mobjPayrollSettings.VacationStart2 = Nothing
        End If
        If Not ctxtYear3.ValueIsDbNull Then
            mobjPayrollSettings.VacationStart3 = CType(ctxtYear3.Value, Integer)
        Else
            mobjPayrollSettings.VacationStart3 = Nothing
        End If
    End Sub
    ''' <summary>
    ''' All three rate boxes get the same format with a 1 to 51 range, and all three year boxes get
    ''' the same format with a 0 to 99 range.
    ''' </summary>
    Private Sub VacationMaskSet()
        ctxtRate1.agxNumberFmt(2, 0, 1, 51, "0")
        ctxtRate2.agxNumberFmt(2, 0, 1, 51, "0")
        ctxtRate3.agxNumberFmt(2, 0, 1, 51, "0")
        ctxtYear1.agxNumberFmt(2, 0, 0, 99, "0")
        ctxtYear2.agxNumberFmt(2, 0, 0, 99, "0")
        ctxtYear3.agxNumberFmt(2, 0, 0, 99, "0")
    End Sub
    ''' <summary>
    ''' Uses the same leave-step rule as the other settings steps; choosing not to save reloads the
    ''' vacation controls from the settings object.
    ''' </summary>
    Private Function HandleVacation() As Boolean
        If mobjDirty.IsDirty Then
            Select Case utlMsg.ShowSaveConfirmation()
                Case DialogResult.Cancel
                    Return False
                Case DialogResult.Yes
                    Call VacationSave()
                Case Else
                    Call VacationMapToForm()
                    mobjDirty.IsDirty = False
            End Select
        End If
        Return True
    End Function
    Private Sub btnVacationSave_Click(sender As Object, e As EventArgs) Handles btnVacationSave.Click
        VacationSave()
    End Sub
    Private Sub VacationSave()

        Call VacationMapToObject()

        ' VacationMapToObject has just written the rates, and GetNumVacationRatesUsed reads the
        ' rate count from the same screen.
        If Not mgrGXPayrollSettings.UpdatePayrollSettings(mobjPayrollSettings, GetNumVacationRatesUsed()) Then
            mobjPayrollSettings = mgrGXPayrollSettings.Settings().Clone()
            glbError.ShowError()
            SetErrorFocus()
            Exit Sub
        End If

        mobjDirty.IsDirty = False
        btnVacationSave.Enabled = False

    End Sub
    ''' <summary>
    ''' Counts the rates from the option buttons, checked from three down to zero, so the highest
    ''' checked option wins.
    ''' </summary>
    Private Function GetNumVacationRatesUsed() As Integer
        Dim lintNum As Integer
        If optRates3.Checked Then
            lintNum = 3
        ElseIf optRates2.Checked Then
            lintNum = 2
        ElseIf optRates1.Checked Then
            lintNum = 1
        Else
            lintNum = 0
        End If
        GetNumVacationRatesUsed = lintNum
    End Function
    ''' <summary>
    ''' Error field codes from 541 to 546 switch to tbpStep6 and focus the first rate box; any other
    ''' code leaves focus alone. An exception raised here is caught and ignored, so it cannot escape
    ''' from a save.
    ''' </summary>
    Private Sub SetErrorFocus()
        Try
            Dim lintError As Integer = glbError.ErrorField
            Select Case lintError
                Case 541 To 546
                    tabMain.SelectedTab = tbpStep6
                    Me.ctxtRate1.Focus()
            End Select
        Catch
        End Try

    End Sub

#End Region

End Class
