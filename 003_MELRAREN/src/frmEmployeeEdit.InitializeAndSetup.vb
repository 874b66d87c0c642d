' Prepares the employee edit form for a new, cloned or existing employee, then formats its
' controls, fills its lists and grids, loads its values and sets which controls are enabled. The
' two public entry points only store an ID (and, for editing, the edit mode) before calling the
' parameterless InitializeForm, which runs every step in a fixed order. ClearForm puts defaults in
' place before LoadDefault, so loaded values replace them. EnableForm runs after loading because
' it reads the loaded combo, date and grid contents. The steps share the mode field, the employee
' object and the pay type, benefit, deduction and RL1 lists.
Imports GARDENIA

Partial Friend Class frmEmployeeEdit
    Inherits frmBase

    ''' <summary>
    ''' Returns the ID given to InitializeForm(id); the new and clone paths in this file never
    ''' assign it.
    ''' </summary>
    Public ReadOnly Property RecordID() As String
        Get
            Return mstrDefaultEmployeeID
        End Get
    End Property
    ''' <summary>
    ''' Returns the object LoadDefault chose: a fresh employee, the clone result or the GetByKey
    ''' result.
    ''' </summary>
    Public ReadOnly Property Employee() As clsGXEmployees
        Get
            Return mobjEmployee
        End Get
    End Property
    ''' <summary>
    ''' LoadDefault uses the edit branch only if no cloning ID is also set, because the clone test
    ''' comes before the edit test.
    ''' </summary>
    Public Function InitializeForm(ByVal strDefaultEmployeeID As String) As Boolean
        mstrDefaultEmployeeID = strDefaultEmployeeID
        mintEditMode = glbConstants.genmEditMode.intEdit
        Return InitializeForm()
    End Function

    ''' <summary>
    ''' The stored source ID sends LoadDefault into the clone branch, which sets the mode to new.
    ''' </summary>
    Public Function InitializeFormClone(ByVal strCloningEmployeeID As String) As Boolean
        mstrCloningEmployeeID = strCloningEmployeeID
        Return InitializeForm()
    End Function

    ''' <summary>
    ''' Any exception records an error and returns False, and the remaining steps are skipped.
    ''' mblnLoading and the dirty flag are then left as they were.
    ''' </summary>
    Public Function InitializeForm() As Boolean

        Try
            AESetupBase(Me)

            utlForm.SetTabOnEnter(Me)
            FillFrenchCaptions()
            InitDirty()
            SetControls()
            LoadCombos()
            FormatGrids()
            ClearForm()  ' set all things to nothing before loading the rest of the information
            LoadDefault()

            SetCaptions()
            EnableForm()
            AESetupResize()
            mblnLoading = False
            mobjDirtyHelper.IsDirty = False

        Catch ex As Exception
            ' The exception itself is not kept; only this fixed error code and the form name are
            ' recorded.
            glbError.SetError(-1092695134, Name, "", "")
            Return False
        End Try

        Return True

    End Function
    Private Sub InitDirty()
        mobjDirtyHelper.CreateEvents(Me)
    End Sub
    ''' <summary>
    ''' Sets input limits and masks; the numbers passed to FormatC1TextPlain are the maximum field
    ''' lengths, such as 1 for the middle initial.
    ''' </summary>
    Private Sub SetControls()

        'Format Controls
        utlForm.FormatC1TextPlain(ctxtEmployeeNumber, 10)
        utlForm.FormatC1TextPlain(ctxtTag, 3)
        utlForm.FormatC1TextPlain(txtJobTitle, 100)
        utlForm.FormatC1TextPlain(ctxtLastName, 30)
        utlForm.FormatC1TextPlain(ctxtFirstName, 30)
        utlForm.FormatC1TextPlain(ctxtMiddleInitial, 1)
        utlForm.FormatC1TextPlain(ctxtAddress1, 50)
        utlForm.FormatC1TextPlain(ctxtAddress2, 50)
        utlForm.FormatC1TextPlain(ctxtTown, 50)
        utlC1.TextFmtNew(ctxtPostalCode, utlC1.eMaskType.iPostalCode)
        utlForm.FormatC1Currency(ctxtTD1ClaimF)
        utlForm.FormatC1Currency(ctxtTD1ClaimP)
        utlForm.FormatC1Currency(ctxtAccruedVacationPay)
        utlForm.FormatC1Currency(ctxtAccruedAdvances)

        txtSINExpiryDate.AESetup(False)
        txtDateTerminated.AESetup(False)

        utlC1.TextFmtNew(ctxtRPPRegistrationNumber, utlC1.eMaskType.iRPP)
        ctxWCBRate.agxNumberFmtTrimDecimal(2, 3, 0, 99.999D, "0")

        lblPayTypesHeader.BorderStyle = BorderStyle.None
        lblBenefitsHeader.BorderStyle = BorderStyle.None
        lblDeductionsHeader.BorderStyle = BorderStyle.None

        ' The deduction instructions label is shown only when payroll activation is in the
        ' Activated mode.
        If mgrGXActivation.PayrollActivationMode = mgrGXStatic.genmPayrollActivationMode.Activated Then
            lblDeductionInstructions.Visible = True
        Else
            lblDeductionInstructions.Visible = False
        End If

        lblHyperLinkRevCan.Text = utlMsg.GetString(1867067129, "", "", "")

        bizVacExpAcct.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)

    End Sub

    Private Sub LoadCombos()
        ' The province and tax table combos use the same list, and ClearForm sets both to the
        ' business province.
        cboProvince.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.Province, mgrGXStatic.genmDropDownOptions.NoOptions, True))
        cboPayCycle.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.PayCycle, mgrGXStatic.genmDropDownOptions.NoOptions, True))
        cboRetainVacationPay.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.RetainVacation, mgrGXStatic.genmDropDownOptions.NoOptions, True))
        cboStatus.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.EmployeeStatus, mgrGXStatic.genmDropDownOptions.NoOptions, True))
        cboTaxTable.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.Province, mgrGXStatic.genmDropDownOptions.NoOptions, True))

        cboRL1BoxOSource.AESetup(mgrGXStatic.StSListValuesOnly(mgrGXStatic.genmSStatic.RL1BoxOSource, mgrGXStatic.genmDropDownOptions.AddNoneTop))
        cboT4Box45.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.T4Box45, mgrGXStatic.genmDropDownOptions.AddNoneTop, False))
        cboT4Box29.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.T4Box29, mgrGXStatic.genmDropDownOptions.AddNoneTop, False))

    End Sub

    ''' <summary>
    ''' Each grid's column captions come from one comma-separated message string. If that string has
    ''' fewer parts than the grid has columns, strCaptions(n) throws, and InitializeForm returns
    ''' False.
    ''' </summary>
    Private Sub FormatGrids()
        Dim strCaptions() As String
        Dim styCol As C1.Win.C1FlexGrid.CellStyle

        ' PayTypes
        strCaptions = Split(utlMsg.GetString(-448433453, "", "", ""), ",")

        With flxPayTypes
            .agxInitializeGrid()
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCaptions(0), 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCaptions(1), mcintColWidthPayTypeName, True)
            .agxAddCol(agxFlexGrid.meStyle.iQuantity, strCaptions(2), 75, True, -99999999.999D, 99999999.999D)
            .agxAddCol(agxFlexGrid.meStyle.iPayrollRate, strCaptions(3), 75, True, 0D, 99999999.9999D)
            .agxAddCol(agxFlexGrid.meStyle.iCurrency, strCaptions(4), 75, True)
            .agxAddCol(agxFlexGrid.meStyle.iString, strCaptions(5), mcintColWidthRL1BoxOSource, True)

            ' Registers a style named after the enum value, with a string data map of RL1 source
            ' values; no column is assigned this style here.
            styCol = .Styles.Add(meStyle.iPayTypeRL1BoxOSource.ToString)
            styCol.DataType = GetType(String)
            styCol.DataMap = mgrGXStatic.StGetGridValues(mgrGXStatic.genmSStatic.RL1BoxOSource, mgrGXStatic.genmDropDownOptions.AddNoneTop, False)

        End With

        ' Benefits
        strCaptions = Split(utlMsg.GetString(-690730182, "", "", ""), ",")

        With flxBenefits
            .agxInitializeGrid()
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCaptions(0), 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCaptions(1), 454, True)
            .agxAddCol(agxFlexGrid.meStyle.iCurrency, strCaptions(2), 75, True)
        End With

        ' Deductions
        strCaptions = Split(utlMsg.GetString(2541782, "", "", ""), ",")

        With flxDeductions
            .agxInitializeGrid()
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCaptions(0), 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCaptions(1), 399, True)

            .agxAddCol(agxFlexGrid.meStyle.iString, strCaptions(2), 55, True)
            .agxAddCol(agxFlexGrid.meStyle.iCurrency, strCaptions(3), 75, True)
            'Set drop down for Deduction Calculation Type
            styCol = .Styles.Add(meStyle.iDeductionCalculationType.ToString)
            styCol.DataType = GetType(Integer)
            .Cols(2).Style = styCol
            .Cols(2).DataMap = mgrGXStatic.StGetGridList(mgrGXStatic.genmIStatic.DeductionCalculationType, mgrGXStatic.genmDropDownOptions.NoOptions, False)
        End With
    End Sub

    ''' <summary>
    ''' Add and delete buttons are only ever disabled here, when the matching master list is empty;
    ''' they keep their designer state otherwise.
    ''' </summary>
    Private Sub EnableForm()

        If mgrGXPayTypes.GetArrayListAll.Count = 0 Then
            btnAddPayType.Enabled = False
            btnDeletePayType.Enabled = False
        End If

        If mgrGXBenefits.GetArrayListAll.Count = 0 Then
            btnAddBenefit.Enabled = False
            btnDeleteBenefit.Enabled = False
        End If

        If mgrGXDeductions.GetArrayListAll.Count = 0 Then
            btnAddDeduction.Enabled = False
            btnDeleteDeduction.Enabled = False
        End If

        ' A retain-vacation value of "0" always disables the vacation controls. Any other value
        ' enables them only when vacation pay is used; otherwise they keep the disabled state
        ' ClearForm gave them.
        If cboRetainVacationPay.AEValue = "0" Then
            bizVacExpAcct.Enabled = False
            chkVacationOnVacationPay.Enabled = False
        ElseIf mgrGXPayrollSettings.VacationPayUsed Then
            bizVacExpAcct.Enabled = True
            chkVacationOnVacationPay.Enabled = True
        End If

        EnableGridDelete()
        EnableSINExpiry()
        EnableROE()

        ' Focus form first control on Form Show
        ctxtEmployeeNumber.Select()

    End Sub
    ''' <summary>
    ''' The ROE button needs both edit mode and a termination date that differs from the empty-date
    ''' constant. New and cloned records therefore never enable it.
    ''' </summary>
    Private Sub EnableROE()

        If mintEditMode = glbConstants.genmEditMode.intEdit And txtDateTerminated.AEValue <> glbConstants.cndtEmptyDate Then
            btnROE.Enabled = True
        Else
            btnROE.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' A grid is enabled only while it has rows, so an empty grid can't be edited or have rows
    ''' deleted.
    ''' </summary>
    Private Sub EnableGridDelete()

        If flxPayTypes.agxRowCount = 0 Then 'Pay Types
            flxPayTypes.agxEnabled = False
        Else
            flxPayTypes.agxEnabled = True
        End If

        If flxBenefits.agxRowCount = 0 Then 'Benefits
            flxBenefits.agxEnabled = False
        Else
            flxBenefits.agxEnabled = True
        End If

        If flxDeductions.agxRowCount = 0 Then 'Deductions
            flxDeductions.agxEnabled = False
        Else
            flxDeductions.agxEnabled = True
        End If

    End Sub

    Private Function LoadDefault() As Boolean
        ' Both IDs empty means a new employee; the RL1 list is started empty and RefreshForm fills
        ' the screen.
        If mstrDefaultEmployeeID = "" And mstrCloningEmployeeID = "" Then  'New record
            mintEditMode = glbConstants.genmEditMode.intNew
            mobjEmployee = New clsGXEmployees
            mlstRL1Numbers = New List(Of clsGXEmployeeRL1Numbers)
            RefreshForm()
        ElseIf mstrCloningEmployeeID <> "" Then
            mintEditMode = glbConstants.genmEditMode.intNew
            mobjEmployee = mgrGXEmployees.GetClone(mstrCloningEmployeeID)
            If mobjEmployee IsNot Nothing Then
                mlstPayTypes = mgrGXEmployees.GetPayTypesList(mstrCloningEmployeeID)
                mlstBenefits = mgrGXEmployees.GetBenefitsList(mstrCloningEmployeeID)
                mlstDeductions = mgrGXEmployees.GetDeductionsList(mstrCloningEmployeeID)

                mlstRL1Numbers = New List(Of clsGXEmployeeRL1Numbers)

                MapToForm()
                'Must be set after MapToForm()
                ctxtEmployeeNumber.Value = mgrGXEmployees.GetNextEmployeeNumber()
            End If
        ElseIf mstrDefaultEmployeeID <> "" Then  'Editing an already created employee
            mintEditMode = glbConstants.genmEditMode.intEdit
            ' The result of GetByKey goes to MapToForm without a Nothing check.
            mobjEmployee = mgrGXEmployees.GetByKey(mstrDefaultEmployeeID)

            mlstPayTypes = mgrGXEmployees.GetPayTypesList(mstrDefaultEmployeeID)
            mlstBenefits = mgrGXEmployees.GetBenefitsList(mstrDefaultEmployeeID)
            mlstDeductions = mgrGXEmployees.GetDeductionsList(mstrDefaultEmployeeID)

            mlstRL1Numbers = mgrGXEmployees.GetRL1NumbersList(mstrDefaultEmployeeID)

            MapToForm()
        End If

        Return True

    End Function
    ''' <summary>
    ''' ClearForm reads mintEditMode before LoadDefault assigns it, so it sees only the mode set by
    ''' InitializeForm(id) or the field's earlier value.
    ''' </summary>
    Private Sub ClearForm()

        If mintEditMode = glbConstants.genmEditMode.intNew Then
            ' Set default Employee Number
            ctxtEmployeeNumber.Value = mgrGXEmployees.GetNextEmployeeNumber()
        End If

        ' set all things to nothing
        bizVacExpAcct.AEValue = ""
        chkVacationOnVacationPay.Checked = False
        cboPayCycle.AESelectFirst()
        ' The default province comes from the business settings rather than from the first list
        ' item.
        cboProvince.AEValue = mgrGXBusinessInformation.Settings.Province
        cboRetainVacationPay.AESelectFirst()
        cboStatus.AESelectFirst()
        cboTaxTable.AEValue = mgrGXBusinessInformation.Settings.Province

        ctxtRPPRegistrationNumber.Value = String.Empty
        ctxWCBRate.Value = 0
        txtDateOfBirth.AEValue = glbConstants.cndtEmptyDate
        txtDateHired.AEValue = glbConstants.cndtEmptyDate
        txtDateTerminated.AEValue = glbConstants.cndtEmptyDate

        cboT4Box45.AESelectFirst()
        cboT4Box29.AESelectFirst()

        ' When vacation pay is not used, all vacation controls are disabled here. EnableForm
        ' re-enables them only when vacation pay is used, so they stay off.
        If mgrGXPayrollSettings.VacationPayUsed = False Then
            cboRetainVacationPay.Enabled = False
            ctxtAccruedVacationPay.Enabled = False
            bizVacExpAcct.Enabled = False
            chkVacationOnVacationPay.Enabled = False
        End If
    End Sub

    Private Sub SetCaptions()

        ' Cloned records are in new mode, so they get the new-employee title. For edits, LastName
        ' "Smith" and FirstName "Ann" give "Smith, Ann - " followed by the message text.
        If mintEditMode = glbConstants.genmEditMode.intNew Then
            Text = utlMsg.GetString(-443094643, "", "", "")
        Else
            Text = mobjEmployee.LastName & ", " & mobjEmployee.FirstName & " - " & utlMsg.GetString(-237496261, "", "", "")
        End If

    End Sub

End Class
