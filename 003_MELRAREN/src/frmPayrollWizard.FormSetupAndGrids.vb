' Drives a multi-step payroll setup wizard. InitializeForm loads payroll settings, pay types,
' benefits, deductions and employees into form-level lists, builds the grids from those lists and
' then fills each step's controls. The step labels and the tab control move between steps. Before
' a step is left or the form closes, HandleSave runs that step's save routine and blocks the move
' if the routine returns False. A shared dirty tracker enables only the current step's Save
' button, and every tab change clears the tracker and disables all five Save buttons.
Partial Friend Class frmPayrollWizard
    Inherits frmBase
    Implements IAEForm

#Region " IAEForm "
    ''' <summary>
    ''' Runs the full load sequence and returns False after recording any exception with glbError,
    ''' so a False result can leave the form only partly populated. The order matters: the lists
    ''' must be loaded before the grids are filled, and FormatGrids must define the columns before
    ''' any rows are written.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try

            ' initialize standard application elements
            Me.AESetupBase(Me)

            ' add any initialization after the InitializeComponent() call.
            mobjDirty.CreateEvents(Me)
            ' Register is paired with the UnRegister call in frm_Closing, which runs only when the
            ' closing save check passes.
            Register()
            FillFrenchCaptions()

            ' add any initialization after the InitializeComponent() call.
            SetControls()

            ' Fills the module-level lists that the Fill*Grid routines below iterate, so these
            ' calls must stay ahead of them.
            GetData()
            GetEmployeeData()
            ' Sets the column count and layout, which the fill routines rely on when they write
            ' cells by column index.
            FormatGrids()
            FillPayTypeGrid()
            FillBenefitGrid()
            FillDeductionGrid()
            FillEmployeeGrid()

            ' Reads grid row counts, so it has to run after all four grids are filled.
            EnableGridButtons()
            AccountsLoadCombos()
            AccountsMapToForm()
            RemittancesSetControls()
            RemittancesLoadCombos()
            RemittancesMapToForm()
            PayCycleLoadCombos()
            PayCycleMapToForm()
            VacationMaskSet()
            VacationMapToForm()
            TD1MaskSet()
            TD1SetDefaults()
            TD1DisableAllEntry()
            ' The dirty flag is reset only after every MapToForm and default-setting call, so
            ' values written into controls during loading do not leave the form marked dirty or a
            ' Save button enabled.
            mobjDirty.IsDirty = False
            ' Cleared last, once every step has been populated.
            mblnLoading = False

            ' need to add the end args for resize
            Me.AESetupResize()

        Catch ex As Exception
            ' The exception is recorded here, and the caller sees only the False return value.
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function
#End Region

    ' set up the controls
    Private Sub SetControls()
        linBottom.BackColor = Color.Gainsboro
        linTop.BackColor = Color.Gainsboro

        ' set the picker label control
        bizBankAcctName.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)
        ' Each account picker gets its own search type, so these pickers offer only postable
        ' liability, asset, expense and expense accounts in that order; the second argument is
        ' False for all of them.
        bizVacLiabAcctName.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableLiability, False)
        bizAdvanceAcctName.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableAsset, False)
        bizHSFAcctName.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
        bizWCBAcctName.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)

        ' All three remittance card pickers are limited to contacts of the Supplier type.
        bizRemitCardName.AESetup(mgrGXStatic.genmContactType.Supplier, False)
        bizQuebecRemitCardName.AESetup(mgrGXStatic.genmContactType.Supplier, False)
        bizWCBRemitCardName.AESetup(mgrGXStatic.genmContactType.Supplier, False)

        ' GARDENIA control setup - employee import button menu
        Dim objListItems As New List(Of GARDENIA.AEListItemInteger)
        ' The import button menu gets two items keyed 1 and 2, with captions taken from the
        ' message table.
        objListItems.Add(New GARDENIA.AEListItemInteger(1, utlMsg.GetString(394220669)))
        objListItems.Add(New GARDENIA.AEListItemInteger(2, utlMsg.GetString(-1282139860)))
        Me.btnEmployeeImport.AESetup(objListItems)

        ' Set only after every picker and the import menu have been configured.
        mblnControlsSet = True
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' If the current step's save fails, the close is cancelled and the form stays open; UnRegister
    ''' runs only on a successful close.
    ''' </summary>
    Private Sub frm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not Me.HandleSave Then
            e.Cancel = True
        Else
            UnRegister()
        End If
    End Sub

    ''' <summary>
    ''' Maps the selected tab to a help topic key (tbpStep41 maps to Remittances). If no known tab
    ''' is selected, an empty string is returned.
    ''' </summary>
    Public Overrides Function AEGetHelpParam() As String
        Dim strHelpParam As String = String.Empty
        If Me.tabMain.SelectedTab Is Me.tbpStep1 Then
            strHelpParam = "PayTypes"
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep2 Then
            strHelpParam = "Benefits"
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep3 Then
            strHelpParam = "Deductions"
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep4 Then
            strHelpParam = "Accounts"
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep41 Then
            strHelpParam = "Remittances"
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep5 Then
            strHelpParam = "PayCheques"
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep6 Then
            strHelpParam = "Vacation"
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep7 Then
            strHelpParam = "Employees"
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep8 Then
            strHelpParam = "TD1 Index"
        End If
        Return strHelpParam
    End Function

    ''' <summary>
    ''' Handles all nine step labels. The save check runs first, so a failed save leaves both the
    ''' highlight and the selected tab unchanged.
    ''' </summary>
    Private Sub lblSteps_Click(sender As Object, e As EventArgs) Handles lblStep1.Click,
        lblStep2.Click, lblStep3.Click, lblStep4.Click, lblStep41.Click, lblStep5.Click, lblStep6.Click, lblStep7.Click, lblStep8.Click
        ' bail if save failed
        If Not HandleSave() Then Exit Sub

        Dim lblSteps As Label
        ' clear all backgrounds
        Me.lblStep1.BackColor = Color.Transparent
        Me.lblStep2.BackColor = Color.Transparent
        Me.lblStep3.BackColor = Color.Transparent
        Me.lblStep4.BackColor = Color.Transparent
        Me.lblStep41.BackColor = Color.Transparent
        Me.lblStep5.BackColor = Color.Transparent
        Me.lblStep6.BackColor = Color.Transparent
        Me.lblStep7.BackColor = Color.Transparent
        Me.lblStep8.BackColor = Color.Transparent

        ' set the back colour to show active
        If sender Is Me.lblStep1 Then
            ' At most one of these nine tests can match, because sender is a single label.
            lblSteps = CType(sender, Label)
            lblSteps.BackColor = Me.lblBackColour.BackColor
        End If
        If sender Is Me.lblStep2 Then
            lblSteps = CType(sender, Label)
            lblSteps.BackColor = Me.lblBackColour.BackColor
        End If
        If sender Is Me.lblStep3 Then
            lblSteps = CType(sender, Label)
            lblSteps.BackColor = Me.lblBackColour.BackColor
        End If
        If sender Is Me.lblStep4 Then
            lblSteps = CType(sender, Label)
            lblSteps.BackColor = Me.lblBackColour.BackColor
        End If
        If sender Is Me.lblStep41 Then
            lblSteps = CType(sender, Label)
            lblSteps.BackColor = Me.lblBackColour.BackColor
        End If
        If sender Is Me.lblStep5 Then
            lblSteps = CType(sender, Label)
            lblSteps.BackColor = Me.lblBackColour.BackColor
        End If
        If sender Is Me.lblStep6 Then
            lblSteps = CType(sender, Label)
            lblSteps.BackColor = Me.lblBackColour.BackColor
        End If
        If sender Is Me.lblStep7 Then
            lblSteps = CType(sender, Label)
            lblSteps.BackColor = Me.lblBackColour.BackColor
        End If
        If sender Is Me.lblStep8 Then
            lblSteps = CType(sender, Label)
            lblSteps.BackColor = Me.lblBackColour.BackColor
        End If

        'take the user to the tab relative to the one they have clicked
        If sender Is Me.lblStep1 Then
            ' Changing SelectedTab raises tabMain_SelectedIndexChanged, which clears the dirty
            ' flag and disables every Save button for the new step.
            Me.tabMain.SelectedTab = Me.tbpStep1
        ElseIf sender Is Me.lblStep2 Then
            Me.tabMain.SelectedTab = Me.tbpStep2
        ElseIf sender Is Me.lblStep3 Then
            Me.tabMain.SelectedTab = Me.tbpStep3
        ElseIf sender Is Me.lblStep4 Then
            Me.tabMain.SelectedTab = Me.tbpStep4
        ElseIf sender Is Me.lblStep41 Then
            Me.tabMain.SelectedTab = Me.tbpStep41
        ElseIf sender Is Me.lblStep5 Then
            Me.tabMain.SelectedTab = Me.tbpStep5
        ElseIf sender Is Me.lblStep6 Then
            Me.tabMain.SelectedTab = Me.tbpStep6
        ElseIf sender Is Me.lblStep7 Then
            Me.tabMain.SelectedTab = Me.tbpStep7
        ElseIf sender Is Me.lblStep8 Then
            Me.tabMain.SelectedTab = Me.tbpStep8
        End If
    End Sub

    ''' <summary>
    ''' Only the Accounts, Remittances, Pay Cycle and Vacation steps are saved when the user leaves
    ''' them. Steps 1 to 3 and 7 pass straight through, and the TD1 step is saved only through its
    ''' own Save button, so its edits are not saved on leaving.
    ''' </summary>
    Private Function HandleSave() As Boolean
        ' handle subform saving if required
        If Me.tabMain.SelectedTab Is Me.tbpStep4 Then
            If Not Me.HandleAccounts Then Return False
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep41 Then
            If Not Me.HandleRemittances Then Return False
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep5 Then
            If Not Me.HandlePayCycle Then Return False
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep6 Then
            If Not Me.HandleVacation Then Return False
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep8 Then
            'only save if they press save button
        End If

        Return True
    End Function

    ''' <summary>
    ''' Fills mobjPayrollSettings and the three ArrayLists that the pay type, benefit and deduction
    ''' grids are built from.
    ''' </summary>
    Private Sub GetData()
        ' get payroll settings
        mobjPayrollSettings = mgrGXPayrollSettings.Settings.Clone

        ' setup list and grid for pay types
        malPayTypes = mgrGXPayTypes.GetArrayListAll

        ' setup list and grid for benefits
        malBenefits = mgrGXBenefits.GetArrayListAll

        ' setup list and grid for deductions
        malDeductions = mgrGXDeductions.GetArrayListAll

    End Sub

    ''' <summary>
    ''' Fills mlstEmployees, the list FillEmployeeGrid reads, separately from the other lists.
    ''' </summary>
    Private Sub GetEmployeeData()
        ' setup list and grid for employees
        mlstEmployees = mgrGXEmployees.GetListAll
    End Sub

    Private Sub EnableGridButtons()
        ' Row 0 is the header, so a count above 1 means at least one data row. For example, three
        ' pay types give Rows.Count 4 and enable the grid; an empty list gives 1 and disables the
        ' grid with its Edit and Delete buttons.
        Dim blnEnable As Boolean = Me.cflxPayTypes.Rows.Count > 1
        Me.cflxPayTypes.Enabled = blnEnable
        Me.btnPayTypeEdit.Enabled = blnEnable
        Me.btnPayTypeDelete.Enabled = blnEnable

        blnEnable = Me.cflxBenefits.Rows.Count > 1
        Me.cflxBenefits.Enabled = blnEnable
        Me.btnBenefitEdit.Enabled = blnEnable
        Me.btnBenefitDelete.Enabled = blnEnable

        blnEnable = Me.cflxDeductions.Rows.Count > 1
        Me.cflxDeductions.Enabled = blnEnable
        Me.btnDeductionEdit.Enabled = blnEnable
        Me.btnDeductionDelete.Enabled = blnEnable

        Me.EnableEmployeeGridButtons()

    End Sub

    ''' <summary>
    ''' Uses the same header-row rule for the employee grid. The ROE button is then turned back off
    ''' unless the current employee's DateTerminated differs from the empty-date constant. If
    ''' GetCurrentEmployee returns Nothing, ROE stays enabled along with the other buttons.
    ''' </summary>
    Private Sub EnableEmployeeGridButtons()
        Dim blnEnable As Boolean = Me.cflxEmployees.Rows.Count > 1
        Me.cflxEmployees.Enabled = blnEnable
        Me.btnEmployeeEdit.Enabled = blnEnable
        Me.btnEmployeeDelete.Enabled = blnEnable
        Me.btnEmployeeProfile.Enabled = blnEnable
        Me.btnEmployeeYTD.Enabled = blnEnable
        Me.btnEmployeeROE.Enabled = blnEnable
        If blnEnable Then
            Dim objEmployee As clsGXEmployees = GetCurrentEmployee()
            If objEmployee IsNot Nothing Then
                If objEmployee.DateTerminated = glbConstants.cndtEmptyDate Then
                    ' not terminated - don't enable
                    Me.btnEmployeeROE.Enabled = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every step starts clean: the dirty flag is cleared and all five step Save buttons are
    ''' disabled, whichever tab was entered.
    ''' </summary>
    Private Sub tabMain_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabMain.SelectedIndexChanged
        mobjDirty.IsDirty = False
        Me.btnAccountsSave.Enabled = False
        Me.btnRemittancesSave.Enabled = False
        Me.btnPayCycleSave.Enabled = False
        Me.btnTD1Save.Enabled = False
        Me.btnVacationSave.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables only the Save button that belongs to the visible step. Pay types, benefits,
    ''' deductions and employees have no Save button here, so a change on those steps has no effect
    ''' on the buttons.
    ''' </summary>
    Private Sub mobjDirty_Dirtied() Handles mobjDirty.Dirtied
        If Me.tabMain.SelectedTab Is Me.tbpStep1 Then
            ' nothing to do
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep2 Then
            ' nothing to do
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep3 Then
            'nothing to do
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep4 Then
            Me.btnAccountsSave.Enabled = True
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep41 Then
            Me.btnRemittancesSave.Enabled = True
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep5 Then
            Me.btnPayCycleSave.Enabled = True
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep6 Then
            Me.btnVacationSave.Enabled = True
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep7 Then
            'nothing do to
        ElseIf Me.tabMain.SelectedTab Is Me.tbpStep8 Then
            Me.btnTD1Save.Enabled = True
        End If
    End Sub

    ' setup the formatting of the grids
    Private Sub FormatGrids()
        ' Column 0 of every grid is created with a "Hidden" caption and a False flag, and holds
        ' the record ID that the Set*Grid routines write; column 1 holds the visible description.
        Call utlForm.FlxFmt(Me.cflxPayTypes, 2)
        Call utlForm.FlxFmtCol(Me.cflxPayTypes, 0, "PayTypeID - Hidden", 50, False, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        Call utlForm.FlxFmtCol(Me.cflxPayTypes, 1, utlMsg.GetString(-1679507963), 50, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)

        Call utlForm.FlxFmt(Me.cflxBenefits, 2)
        Call utlForm.FlxFmtCol(Me.cflxBenefits, 0, "BenefitID - Hidden", 50, False, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        Call utlForm.FlxFmtCol(Me.cflxBenefits, 1, utlMsg.GetString(-790933471), 50, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)

        Call utlForm.FlxFmt(Me.cflxDeductions, 2)
        Call utlForm.FlxFmtCol(Me.cflxDeductions, 0, "DeductionID - Hidden", 50, False, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        Call utlForm.FlxFmtCol(Me.cflxDeductions, 1, utlMsg.GetString(421043125), 50, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)

        ' The employee grid has five columns: the ID, the employee number, the name and the status
        ' text, plus the raw status value in column 4, which has zero width and a False flag.
        Call utlForm.FlxFmt(Me.cflxEmployees, 5)
        Call utlForm.FlxFmtCol(Me.cflxEmployees, 0, "EmployeeID - Hidden", 10, False, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        Call utlForm.FlxFmtCol(Me.cflxEmployees, 1, utlMsg.GetString(-950112603), 80, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        Call utlForm.FlxFmtCol(Me.cflxEmployees, 2, utlMsg.GetString(1752895961), 260, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        Call utlForm.FlxFmtCol(Me.cflxEmployees, 3, utlMsg.GetString(806060544), 30, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
        Call utlForm.FlxFmtCol(Me.cflxEmployees, 4, "EmployeeStatus - Hidden", 0, False, C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter)
        ' Only the employee grid allows sorting, by one column at a time.
        Me.cflxEmployees.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxEmployees.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.Float

    End Sub

    ' Fill pay types grid
    Private Sub FillPayTypeGrid()
        Dim objPayType As clsGXPayTypes
        Dim intRow As Integer
        cflxPayTypes.BeginUpdate()
        ' Setting Rows.Count to 1 removes every data row but keeps the header, so the grid is
        ' rebuilt from scratch on each call. BeginUpdate and EndUpdate around the loop hold back
        ' redraws until it finishes.
        Me.cflxPayTypes.Rows.Count = 1
        intRow = 1

        For Each objPayType In malPayTypes
            ' The row must exist before cells are written, so the grid grows by one row before
            ' each item is set. Grid row n holds list item n-1; for example, two pay types fill
            ' rows 1 and 2 and end with Rows.Count 3.
            Me.cflxPayTypes.Rows.Count += 1
            Me.SetPayTypeGrid(intRow, objPayType)
            ' Marks the description cell according to the item's IsActive value, so inactive pay
            ' types can be told apart in the grid.
            Call utlForm.FlxSetCellIsActive(Me.cflxPayTypes, intRow, 1, objPayType.IsActive)
            intRow += 1
        Next
        cflxPayTypes.EndUpdate()
    End Sub

    ' set pay type row in grid
    Private Sub SetPayTypeGrid(ByVal intRow As Integer, ByVal obj As clsGXPayTypes)
        ' Writes the ID into the hidden column 0 and the description into column 1 of the given
        ' row.
        With Me.cflxPayTypes
            .Item(intRow, 0) = obj.PayTypeID
            .Item(intRow, 1) = obj.Description
        End With
    End Sub


    ' Fill benefit grid
    Private Sub FillBenefitGrid()
        Dim objBenefit As clsGXBenefits
        Dim intRow As Integer

        ' Uses the same rebuild pattern as the pay type grid: truncate to the header, add one row
        ' per benefit, then mark column 1 by IsActive.
        cflxBenefits.BeginUpdate()
        Me.cflxBenefits.Rows.Count = 1
        intRow = 1
        For Each objBenefit In malBenefits
            Me.cflxBenefits.Rows.Count += 1
            Me.SetBenefitGrid(intRow, objBenefit)
            Call utlForm.FlxSetCellIsActive(Me.cflxBenefits, intRow, 1, objBenefit.IsActive)
            intRow += 1
        Next
        cflxBenefits.EndUpdate()

    End Sub

    ' set benefit row in grid
    Private Sub SetBenefitGrid(ByVal intRow As Integer, ByVal obj As clsGXBenefits)
        With Me.cflxBenefits
            .Item(intRow, 0) = obj.BenefitID
            .Item(intRow, 1) = obj.Description
        End With
    End Sub


    ' Fill deduction grid
    Private Sub FillDeductionGrid()
        Dim objDeduction As clsGXDeductions
        Dim intRow As Integer

        ' Uses the same rebuild pattern for deductions, driven by malDeductions.
        cflxDeductions.BeginUpdate()
        Me.cflxDeductions.Rows.Count = 1
        intRow = 1
        For Each objDeduction In malDeductions
            Me.cflxDeductions.Rows.Count += 1
            Me.SetDeductionGrid(intRow, objDeduction)
            Call utlForm.FlxSetCellIsActive(Me.cflxDeductions, intRow, 1, objDeduction.IsActive)
            intRow += 1
        Next
        cflxDeductions.EndUpdate()

    End Sub

    ' set deduction row in grid
    Private Sub SetDeductionGrid(ByVal intRow As Integer, ByVal obj As clsGXDeductions)
        With Me.cflxDeductions
            .Item(intRow, 0) = obj.DeductionID
            .Item(intRow, 1) = obj.Description
        End With
    End Sub


    ' Fill employee grid
    Private Sub FillEmployeeGrid()
        Dim objEmployee As clsGXEmployees
        Dim intRow As Integer

        ' Uses the same rebuild pattern, but no active marking is applied; the employee status
        ' goes into columns 3 and 4 instead.
        cflxEmployees.BeginUpdate()
        Me.cflxEmployees.Rows.Count = 1
        intRow = 1
        For Each objEmployee In mlstEmployees
            Me.cflxEmployees.Rows.Count += 1
            Me.SetEmployeeGrid(intRow, objEmployee)
            intRow += 1
        Next
        cflxEmployees.EndUpdate()

    End Sub

    ' set employee row in grid
    Private Sub SetEmployeeGrid(ByVal intRow As Integer, ByVal obj As clsGXEmployees)
        With Me.cflxEmployees
            .Item(intRow, 0) = obj.EmployeeID
            .Item(intRow, 1) = obj.EmployeeNumber
            ' Shows the name as "Last, First", for example "Smith, Anne".
            .Item(intRow, 2) = obj.LastName + ", " + obj.FirstName
            ' Column 3 holds the display text that StText looks up for the status, and column 4
            ' keeps the raw status value alongside it.
            .Item(intRow, 3) = mgrGXStatic.StText(mgrGXStatic.genmSStatic.EmployeeStatus, obj.Status)
            .Item(intRow, 4) = obj.Status
        End With
    End Sub

    ''' <summary>
    ''' Opens the pay type editor as a dialog. Only on OK is the returned PayTypeData appended to
    ''' malPayTypes and the grid rebuilt; a cancel leaves the list and the grid unchanged.
    ''' </summary>
    Private Sub btnPayTypeAdd_Click(sender As Object, e As EventArgs) Handles btnPayTypeAdd.Click
        Dim frm As New frmPayTypeEdit
        Dim objData As clsGXPayTypes
        frm.Text = utlMsg.GetString(-978488750)
        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            objData = frm.PayTypeData
            malPayTypes.Add(objData)
            FillPayTypeGrid()
            ' The new item was appended at the end of the list, and rows follow list order, so the
            ' last row (Rows.Count - 1) is the one just added.
            Me.cflxPayTypes.Select(Me.cflxPayTypes.Rows.Count - 1, 0)
            ' Re-evaluated because the first pay type added moves the grid from 1 row to 2, which
            ' enables it along with its Edit and Delete buttons.
            EnableGridButtons()
        End If
        ' The dialog is disposed whether it returned OK or was cancelled, because ShowDialog does
        ' not dispose the form.
        frm.Dispose()
    End Sub

End Class
