' Presents a modal grid for adjusting one tax year's pensionable-income boxes per employee, in
' either T4 mode (boxes 24, 26, 56) or RL1 mode (boxes G, I), without creating a payroll
' adjustment or accounting entry. ShowDialog runs InitializeForm first, which computes
' per-employee defaults and limits into mdicDefaultValues, builds the columns for the current
' Mode, then loads each row from stored manual adjustments or those defaults. Cell edits and the
' Reset link set hidden per-row dirty and reset flags. Save maps dirty rows to add and edit lists,
' validates each against the cached limits, then inserts and updates through mgrGXEmployees.
' EmployeeIds, TaxYear and Mode must be set before ShowDialog.
Option Explicit On
Option Strict On

Imports MELRAREN.mgrGXStatic

Friend Class frmPensionableIncome
    Inherits MELRAREN.frmBase
    Implements MELRAREN.IAEForm

    ''' <summary>
    ''' Column positions of the T4 grid; the values must match the order of agxAddCol calls in
    ''' FormatGridT4, and they also index the header array split from the localized caption.
    ''' </summary>
    Private Enum menmT4Cols
        intIsNew = 0
        intEmployeeId
        intName
        intT4Box24
        intT4Box26
        intT4Box56
        intResetLink
        intResetFlag
        intDirtyFlag
    End Enum

    ''' <summary>
    ''' Column positions of the RL1 grid; they must match the agxAddCol order in FormatGridRL1 and
    ''' index its header array the same way.
    ''' </summary>
    Private Enum menmRl1Cols
        intIsNew = 0
        intEmployeeId
        intName
        intRL1BoxG
        intRL1BoxI
        intResetLink
        intResetFlag
        intDirtyFlag
    End Enum

    ''' <summary>
    ''' Per-employee cache of computed box values and limits. T4 mode fills the T4 boxes, Box14 and
    ''' the EI/PPIP/CPP limits; RL1 mode fills BoxA, BoxG, BoxI and the PPIP and CPP/QPP limits.
    ''' Unfilled properties stay 0 or False.
    ''' </summary>
    Private Class clsCalculatedAndMaxValues
        Public Property T4Box24() As Decimal = 0
        Public Property T4Box26() As Decimal = 0
        Public Property T4Box56() As Decimal = 0
        Public Property T4Box14() As Decimal = 0
        ''' <summary>
        ''' Nullable, unlike the other boxes. In ValidateRL1 a Nothing here makes the comparison
        ''' Nothing, which If treats as False, so that check passes.
        ''' </summary>
        Public Property RL1BoxA() As Decimal? = 0
        Public Property RL1BoxG() As Decimal = 0
        Public Property RL1BoxI() As Decimal = 0
        Public Property CPPQPPExempt() As Boolean = False
        Public Property EIExempt() As Boolean = False
        Public Property PPIPExempt() As Boolean = False
        Public Property MaxCPPQPPEarnings() As Decimal = 0
        Public Property MaxEIEarnings() As Decimal = 0
        Public Property MaxPPIPEarnings() As Decimal = 0
        Public Property TaxTable() As String = String.Empty
    End Class

#Region "Private Member Variables"
    ''' <summary>
    ''' Tracks form-level changes. Save skips all work when it reports not dirty, and Form_Shown
    ''' clears it after initialization.
    ''' </summary>
    Private mobjDirtyHelper As New DirtyHelperNew
    Private mblnDirty As Boolean

    ''' <summary>
    ''' IDs supplied by the caller. SetDefaults loads the matching employees into mlstEmployees,
    ''' ordered by last name, which is the order of the grid rows.
    ''' </summary>
    Private mlstEmployeeIds As New List(Of String)
    Private mlstEmployees As New List(Of clsGXEmployees)

    ''' <summary>
    ''' Rebuilt on each save by MapFromGridT4: new rows go to the Add list and rows that already had
    ''' a stored adjustment go to the Edit list. The RL1 pair below works the same way.
    ''' </summary>
    Private mlstT4AdjustmentsAdd As New List(Of clsGXEmployeeManualAdjustmentsT4)
    Private mlstT4AdjustmentsEdit As New List(Of clsGXEmployeeManualAdjustmentsT4)
    Private mlstRL1AdjustmentsAdd As New List(Of clsGXEmployeeManualAdjustmentsRL1)
    Private mlstRL1AdjustmentsEdit As New List(Of clsGXEmployeeManualAdjustmentsRL1)
    Private mintTaxYear As Integer = 0
    ''' <summary>
    ''' Keyed by EmployeeID. Filled by SetDefaults, then read by grid fill, Reset and validation. An
    ''' employee with no entry gets zero defaults in the grid and skips validation.
    ''' </summary>
    Private mdicDefaultValues As New Dictionary(Of String, clsCalculatedAndMaxValues)
    ''' <summary>
    ''' Set by SetT4Defaults when any employee has tax table "QC". FormatGridT4 then passes it when
    ''' adding the Box 56 column, so SetDefaults must run before FormatGrid.
    ''' </summary>
    Private mblnHasQuebecEmployees As Boolean = False

    ''' <summary>
    ''' Stays False until the grid is filled, so agxCellChanged ignores changes made while loading
    ''' rows.
    ''' </summary>
    Private mblnLoaded As Boolean = False

    Private mmgrRL1 As New mgrGXRL1

    ''' <summary>
    ''' Chooses T4 or RL1 handling in every branching method. Any value other than T4 is treated as
    ''' RL1.
    ''' </summary>
    Private menmMode As genmPensionableIncomeMode
#End Region

#Region "Public Properties"
    Public Property EmployeeIds() As List(Of String)
        Get
            Return mlstEmployeeIds
        End Get
        Set(ByVal value As List(Of String))
            mlstEmployeeIds = value
        End Set
    End Property

    Public Property TaxYear() As Integer
        Get
            Return mintTaxYear
        End Get
        Set(ByVal value As Integer)
            mintTaxYear = value
        End Set
    End Property

    Public Property Mode() As genmPensionableIncomeMode
        Get
            Return menmMode
        End Get
        Set(ByVal value As genmPensionableIncomeMode)
            menmMode = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Initialization.
    ''' </summary>
    ''' <remarks></remarks>
    Private Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        ' Order matters here. Defaults must exist before formatting, because of the Quebec flag,
        ' and before filling, because of the cached values. mblnLoaded is set last so the fill
        ' does not mark rows dirty. Any exception is recorded in glbError and reported as False.
        Try
            AESetupBase(Me)
            Me.mobjDirtyHelper.CreateEvents(Me)

            SetGuiStrings()
            SetDefaults()

            FormatGrid()
            FillGrid()

            AESetupResize()

            mblnLoaded = True
            mblnDirty = False
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Wrap the base.ShowDialog so we can know ahead of time if the screen init failed.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Overloads Function ShowDialog() As DialogResult
        ' A failed initialization returns Abort without showing the form, so callers can tell a
        ' setup failure from a user cancel.
        If Not InitializeForm() Then
            Return DialogResult.Abort
        End If

        Return MyBase.ShowDialog()
    End Function

#Region "GUI Methods"
    ''' <summary>
    ''' Sets all of the text for the GUI elements on the screen.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetGuiStrings()
        ' The caption starts with the tax year, followed by the localized title text.
        Me.Text = Me.TaxYear.ToString() & " " & utlMsg.GetString(506109834) '"Pensionable Income

        lblDescription.Text = utlMsg.GetString(140353422) 'Caption="Adjust pensionable income without making a payroll adjustment or an accounting entry."


        btnSave.Text = utlMsg.GetString(-952164610) 'Caption="!!Save"
        btnCancel.Text = utlMsg.GetString(-227292745) 'Caption="!!Cancel"
    End Sub
#End Region


#Region "Default Values Methods"
    Private Sub SetDefaults()
        ' Each employee's payroll details are loaded once, and box values and limits are derived
        ' from them for the selected mode.
        Me.mlstEmployees = mgrGXEmployees.GetListByKeyList(mlstEmployeeIds).OrderBy(Function(emp) emp.LastName).ToList()

        If mode = genmPensionableIncomeMode.T4 Then
            SetT4Defaults()
        Else
            SetRL1Defaults()
        End If
    End Sub

    Private Sub SetT4Defaults()
        ' The tax year is assigned to mgrGXT4's shared year field before any of its box getters
        ' are called for the employees.
        mgrGXT4.mintYear = Me.TaxYear

        For Each objEmployee As clsGXEmployees In Me.mlstEmployees
            Dim lstPayroll As List(Of clsLinqPayrollBalance) = utlRptLinq.GetReportData_PayrollDetailsByEmployeeID(objEmployee.EmployeeID, Me.TaxYear)

            ' One Quebec employee is enough to turn on the Box 56 handling for the whole grid.
            If objEmployee.TaxTable = "QC" Then
                mblnHasQuebecEmployees = True
            End If

            Dim objDefault As New clsCalculatedAndMaxValues
            objDefault.T4Box24 = mgrGXT4.GetBox24(lstPayroll, objEmployee)
            objDefault.T4Box26 = mgrGXT4.GetBox26(lstPayroll, objEmployee)
            objDefault.T4Box56 = mgrGXT4.GetBox56(lstPayroll, objEmployee, Me.TaxYear)
            objDefault.T4Box14 = mgrGXT4.GetBox14(lstPayroll)
            objDefault.MaxEIEarnings = mgrCRA.GetEIEarningsMax(objEmployee.TaxTable, Me.TaxYear)
            ' Each exemption flag is True only when the matching Box 28 getter returns exactly 1.
            objDefault.EIExempt = (mgrGXT4.GetBox28EI(lstPayroll) = 1)
            objDefault.MaxPPIPEarnings = mgrCRA.GetPPIPEarningsMax(objEmployee.TaxTable, Me.TaxYear)
            objDefault.PPIPExempt = (mgrGXT4.GetBox28PPIP(lstPayroll, objEmployee) = 1)
            objDefault.CPPQPPExempt = (mgrGXT4.GetBox28CPP(lstPayroll) = 1)
            objDefault.TaxTable = objEmployee.TaxTable

            ' For tax years after 2023 the CPP/QPP limit comes from GetCPP2EarningsMax. Earlier
            ' years use GetCPPEarningsMax. ValidateT4 then caps Box 26 by this limit.
            If Me.TaxYear > 2023 Then
                objDefault.MaxCPPQPPEarnings = mgrCRA.GetCPP2EarningsMax(objEmployee.TaxTable, Me.TaxYear)
            Else
                objDefault.MaxCPPQPPEarnings = mgrCRA.GetCPPEarningsMax(objEmployee.TaxTable, Me.TaxYear)
            End If

            ' Assigning through the indexer, rather than Add, means a duplicate employee
            ' overwrites the earlier entry instead of throwing.
            mdicDefaultValues(objEmployee.EmployeeID) = objDefault
        Next
    End Sub

    Private Sub SetRL1Defaults()
        ' RL1 mode also sets mgrGXT4's year, although the box values here come from the instance
        ' mmgrRL1.
        mgrGXT4.mintYear = Me.TaxYear

        For Each objEmployee As clsGXEmployees In Me.mlstEmployees
            Dim lstPayroll As List(Of clsLinqPayrollBalance) = utlRptLinq.GetReportData_PayrollDetailsByEmployeeID(objEmployee.EmployeeID, Me.TaxYear)

            Dim objDefault As New clsCalculatedAndMaxValues
            ' BoxA becomes the upper bound for both BoxG and BoxI in ValidateRL1.
            objDefault.RL1BoxA = mmgrRL1.GetBoxA(lstPayroll)
            objDefault.RL1BoxG = mmgrRL1.GetBoxG(Me.TaxYear, lstPayroll, Nothing)
            objDefault.RL1BoxI = mmgrRL1.GetBoxI(Me.TaxYear, lstPayroll, Nothing)
            objDefault.MaxPPIPEarnings = mgrCRA.GetPPIPEarningsMax(objEmployee.TaxTable, Me.TaxYear)
            objDefault.TaxTable = objEmployee.TaxTable


            ' Same year split as the T4 defaults. ValidateRL1 caps BoxG with this limit.
            If Me.TaxYear > 2023 Then
                objDefault.MaxCPPQPPEarnings = mgrCRA.GetCPP2EarningsMax(objEmployee.TaxTable, Me.TaxYear)
            Else
                objDefault.MaxCPPQPPEarnings = mgrCRA.GetCPPEarningsMax(objEmployee.TaxTable, Me.TaxYear)
            End If

            mdicDefaultValues(objEmployee.EmployeeID) = objDefault
        Next
    End Sub

#End Region


#Region "Form Event Methods"

    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Clears the dirty state again once the form is visible, so nothing recorded during
        ' initialization counts as a user change.
        Me.mobjDirtyHelper.IsDirty = False
    End Sub

#End Region

#Region "Fill Grid Methods"
    ''' <summary>
    ''' Handles how the flexgrid is populated depending on whether it is T4 or RL1.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillGrid()
        If mode = genmPensionableIncomeMode.T4 Then
            FillGridT4()
        Else
            FillGridRL1()
        End If
    End Sub

    ''' <summary>
    ''' Fill in the grid with the pensionable earnings for T4.
    ''' Adjusted without making a payroll adjustment or an accounting entry.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillGridT4()
        ' Creates the grey "Disabled" style only once per grid, so refilling the grid does not add
        ' it again.
        If Me.flxMain.Styles("Disabled") Is Nothing Then
            With Me.flxMain.Styles.Add("Disabled")
                .BackColor = Color.LightGray
                .ForeColor = Color.DarkGray
            End With
        End If

        With flxMain
            .agxRedrawOff()
            .agxClearRows()

            ' Stored T4 adjustments for the year, keyed by the employee ID, a comma, and the tax
            ' year, matching strKey below.
            Dim dicPayrollAdjusts As Dictionary(Of String, clsGXEmployeeManualAdjustmentsT4) = mgrGXEmployees.GetEmployeeManualAdjustmentT4AsListItems(Me.TaxYear)

            For Each objEmployee As clsGXEmployees In mlstEmployees
                Dim intRowIndex As Integer = .agxAddRow()

                Dim strProvinceCode As String = objEmployee.TaxTable

                Dim objAdjust As clsGXEmployeeManualAdjustmentsT4 = Nothing
                Dim strKey As String = objEmployee.EmployeeID & "," & Me.TaxYear.ToString()
                Dim blnHasCustomAdjustments As Boolean = dicPayrollAdjusts.TryGetValue(strKey, objAdjust)

                Dim objDefault As clsCalculatedAndMaxValues
                ' An employee with no cached defaults gets an all-zero instance, so its rows show
                ' 0 instead of failing.
                If mdicDefaultValues.ContainsKey(objEmployee.EmployeeID) Then
                    objDefault = mdicDefaultValues(objEmployee.EmployeeID)
                Else
                    objDefault = New clsCalculatedAndMaxValues()
                End If

                ' Rows with no stored adjustment are marked new, which later decides whether a
                ' save inserts or updates them.
                .Item(intRowIndex, menmT4Cols.intIsNew) = Not blnHasCustomAdjustments
                .Item(intRowIndex, menmT4Cols.intEmployeeId) = objEmployee.EmployeeID
                .Item(intRowIndex, menmT4Cols.intName) = objEmployee.LastName & ", " & objEmployee.FirstName
                .Item(intRowIndex, menmT4Cols.intResetLink) = utlMsg.GetString(1703441599)
                .Item(intRowIndex, menmT4Cols.intResetFlag) = False
                .Item(intRowIndex, menmT4Cols.intDirtyFlag) = False

                ' A stored value is shown only when it is greater than zero. A stored 0, which is
                ' what a reset saves, falls back to the computed default. For example, a stored
                ' Box24 of 0 with a default of 48,000 displays 48,000.
                .Item(intRowIndex, menmT4Cols.intT4Box24) = If(blnHasCustomAdjustments AndAlso objAdjust.Box24 > 0, objAdjust.Box24, objDefault.T4Box24)
                .Item(intRowIndex, menmT4Cols.intT4Box26) = If(blnHasCustomAdjustments AndAlso objAdjust.Box26 > 0, objAdjust.Box26, objDefault.T4Box26)


                ' Box 56 is filled only for Quebec employees. Other rows get the grey style and a
                ' "disabled" user-data tag, which flxMain_BeforeEdit checks to cancel editing.
                If objEmployee.TaxTable = "QC" Then
                    .Item(intRowIndex, menmT4Cols.intT4Box56) = If(blnHasCustomAdjustments AndAlso objAdjust.Box56 > 0, objAdjust.Box56, objDefault.T4Box56)
                Else
                    Dim objCellStyle As C1.Win.C1FlexGrid.CellStyle = .Styles("Disabled")
                    .SetCellStyle(intRowIndex, menmT4Cols.intT4Box56, objCellStyle)
                    .SetUserData(intRowIndex, menmT4Cols.intT4Box56, "disabled")
                End If

                intRowIndex += 1
            Next

            ' Puts the cursor on the first editable box of the first row when the grid has any
            ' rows.
            If .agxRowCount > 0 Then
                .agxSelect(0, menmT4Cols.intT4Box24)
            End If

            .agxRedrawOn()
        End With
    End Sub

    ''' <summary>
    ''' Fill in the grid with the pensionable earnings for RL1.
    ''' Adjusted without making a payroll adjustment or an accounting entry.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FillGridRL1()
        With flxMain
            .agxRedrawOff()
            .agxClearRows()

            ' Same layout and fallback rules as FillGridT4, but using stored RL1 adjustments. RL1
            ' rows have no disabled cells.
            Dim dicPayrollAdjusts As Dictionary(Of String, clsGXEmployeeManualAdjustmentsRL1) = mgrGXEmployees.GetEmployeeManualAdjustmentRL1AsListItems(Me.TaxYear)

            For Each objEmployee As clsGXEmployees In mlstEmployees
                Dim intRowIndex As Integer = .agxAddRow()

                Dim strProvinceCode As String = objEmployee.TaxTable

                Dim objAdjust As clsGXEmployeeManualAdjustmentsRL1 = Nothing
                Dim strKey As String = objEmployee.EmployeeID & "," & Me.TaxYear.ToString()
                Dim blnHasCustomAdjustments As Boolean = dicPayrollAdjusts.TryGetValue(strKey, objAdjust)

                Dim objDefault As clsCalculatedAndMaxValues
                If mdicDefaultValues.ContainsKey(objEmployee.EmployeeID) Then
                    objDefault = mdicDefaultValues(objEmployee.EmployeeID)
                Else
                    objDefault = New clsCalculatedAndMaxValues()
                End If

                .Item(intRowIndex, menmRl1Cols.intIsNew) = Not blnHasCustomAdjustments

                .Item(intRowIndex, menmRl1Cols.intEmployeeId) = objEmployee.EmployeeID
                .Item(intRowIndex, menmRl1Cols.intName) = objEmployee.LastName & ", " & objEmployee.FirstName

                .Item(intRowIndex, menmRl1Cols.intResetLink) = utlMsg.GetString(1703441599)
                .Item(intRowIndex, menmRl1Cols.intResetFlag) = False
                .Item(intRowIndex, menmRl1Cols.intDirtyFlag) = False

                ' As in T4 mode, a stored box of 0 or less shows the computed default instead.
                .Item(intRowIndex, menmRl1Cols.intRL1BoxG) = If(blnHasCustomAdjustments AndAlso objAdjust.BoxG > 0, objAdjust.BoxG, objDefault.RL1BoxG)
                .Item(intRowIndex, menmRl1Cols.intRL1BoxI) = If(blnHasCustomAdjustments AndAlso objAdjust.BoxI > 0, objAdjust.BoxI, objDefault.RL1BoxI)

                intRowIndex += 1
            Next

            If .agxRowCount > 0 Then
                .agxSelect(0, menmRl1Cols.intRL1BoxG)
            End If

            .agxRedrawOn()
        End With
    End Sub
#End Region

#Region "Format Grid Methods"
    ''' <summary>
    ''' Handles how the flexgrid is formatted depending on whether it is T4 or RL1.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormatGrid()
        ' The cell-changed handler is detached while columns are rebuilt and re-attached at the
        ' end, so grid setup does not run the dirty-marking logic.
        RemoveHandler flxMain.agxCellChanged, AddressOf flxMain_agxCellChanged

        With flxMain
            .agxInitializeGrid()

            .agxSetFixedRows(1)
            .agxSetRowCount(0)

            .agxExtendLastCol = True

            If mode = genmPensionableIncomeMode.T4 Then
                FormatGridT4()
            Else
                FormatGridRL1()
            End If

        End With

        AddHandler flxMain.agxCellChanged, AddressOf flxMain_agxCellChanged
    End Sub

    ''' <summary>
    ''' Format the flexgrid for T4.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormatGridT4()
        ' Headers are split on commas and indexed by enum value. The caption needs at least as
        ' many comma-separated entries as the highest header index used.
        Dim arrHeaders As String() = Split(utlMsg.GetString(-2052366558), ",")
        'Caption="Columns:Employee Id,Name,,,,,,"

        With flxMain
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False) 'IsNewFlag
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, arrHeaders(menmT4Cols.intEmployeeId), 20, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, arrHeaders(menmT4Cols.intName), 250)
            .agxAddCol(agxFlexGrid.meStyle.iCurrency, arrHeaders(menmT4Cols.intT4Box24), 75)
            .agxAddCol(agxFlexGrid.meStyle.iCurrency, arrHeaders(menmT4Cols.intT4Box26), 75)
            ' The last argument is mblnHasQuebecEmployees here, where the zero-width flag columns
            ' pass False.
            .agxAddCol(agxFlexGrid.meStyle.iCurrency, arrHeaders(menmT4Cols.intT4Box56), 75, mblnHasQuebecEmployees)
            ' The Reset hyperlink column. flxMain_Click detects clicks on it by comparing MouseCol
            ' with intResetLink.
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, String.Empty, 50)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)
        End With
    End Sub

    ''' <summary>
    ''' Format the flexgrid for RL1.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub FormatGridRL1()
        ' Same header scheme as FormatGridT4, with indexes from menmRl1Cols.
        Dim arrHeaders As String() = Split(utlMsg.GetString(-853489181), ",")
        'Caption="Columns:Employee Id,Name,,,,,,"

        With flxMain
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False) 'IsNewFlag
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, arrHeaders(menmRl1Cols.intEmployeeId), 20, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, arrHeaders(menmRl1Cols.intName), 250)
            .agxAddCol(agxFlexGrid.meStyle.iCurrency, arrHeaders(menmRl1Cols.intRL1BoxG), 75)
            .agxAddCol(agxFlexGrid.meStyle.iCurrency, arrHeaders(menmRl1Cols.intRL1BoxI), 75)
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, String.Empty, 50)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 0, False)
        End With

    End Sub

#End Region

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

    End Sub

    ''' <summary>
    ''' Only rows whose hidden dirty flag is set are mapped. A reset row saves zeros for every box.
    ''' Validation stops at the first invalid row and returns False, with the error already set in
    ''' glbError.
    ''' </summary>
    Private Function MapFromGridT4() As Boolean
        Me.mlstT4AdjustmentsAdd.Clear()
        Me.mlstT4AdjustmentsEdit.Clear()


        With flxMain
            For intRowIndex As Integer = .agxFirstRow To .agxLastRow
                ' The flag cell is set False when a row is filled and set True by cell edits or
                ' Reset, so clean rows are never written.
                If CBool(.Item(intRowIndex, menmT4Cols.intDirtyFlag)) Then
                    Dim blnIsNew As Boolean = CBool(.Item(intRowIndex, menmT4Cols.intIsNew))
                    Dim blnIsResetting As Boolean = CBool(.Item(intRowIndex, menmT4Cols.intResetFlag))

                    Dim objAdjust As New clsGXEmployeeManualAdjustmentsT4
                    objAdjust.TaxYear = Me.TaxYear
                    objAdjust.EmployeeID = CStr(.Item(intRowIndex, menmT4Cols.intEmployeeId))

                    ' CDec requires each box cell to hold a value convertible to Decimal unless
                    ' the row is being reset.
                    objAdjust.Box24 = If(blnIsResetting, 0, CDec(.Item(intRowIndex, menmT4Cols.intT4Box24)))
                    objAdjust.Box26 = If(blnIsResetting, 0, CDec(.Item(intRowIndex, menmT4Cols.intT4Box26)))
                    objAdjust.Box56 = If(blnIsResetting, 0, CDec(.Item(intRowIndex, menmT4Cols.intT4Box56)))

                    If Not ValidateT4(intRowIndex, objAdjust) Then
                        Return False
                    End If

                    ' A new row that is being reset has nothing stored, so it is skipped. An
                    ' existing row that is reset is updated with zeros, which makes the next fill
                    ' show the defaults again.
                    If blnIsNew Then
                        If Not blnIsResetting Then
                            Me.mlstT4AdjustmentsAdd.Add(objAdjust)
                        End If
                    Else
                        Me.mlstT4AdjustmentsEdit.Add(objAdjust)
                    End If

                End If
            Next
        End With

        Return True
    End Function

    ''' <summary>
    ''' RL1 counterpart of MapFromGridT4, mapping BoxG and BoxI with the same dirty, reset and
    ''' new-row rules.
    ''' </summary>
    Private Function MapFromGridRL1() As Boolean
        Me.mlstRL1AdjustmentsAdd.Clear()
        Me.mlstRL1AdjustmentsEdit.Clear()


        With flxMain
            For intRowIndex As Integer = .agxFirstRow To .agxLastRow
                If CBool(.Item(intRowIndex, menmRl1Cols.intDirtyFlag)) Then
                    Dim blnIsNew As Boolean = CBool(.Item(intRowIndex, menmRl1Cols.intIsNew))
                    Dim blnIsResetting As Boolean = CBool(.Item(intRowIndex, menmRl1Cols.intResetFlag))

                    Dim objAdjust As New clsGXEmployeeManualAdjustmentsRL1
                    objAdjust.TaxYear = Me.TaxYear
                    objAdjust.EmployeeID = CStr(.Item(intRowIndex, menmRl1Cols.intEmployeeId))

                    objAdjust.BoxG = If(blnIsResetting, 0, CDec(.Item(intRowIndex, menmRl1Cols.intRL1BoxG)))
                    objAdjust.BoxI = If(blnIsResetting, 0, CDec(.Item(intRowIndex, menmRl1Cols.intRL1BoxI)))

                    ' Reset rows are also validated here, with zero boxes.
                    If Not ValidateRL1(intRowIndex, objAdjust) Then
                        Return False
                    End If

                    If blnIsNew Then
                        If Not blnIsResetting Then
                            Me.mlstRL1AdjustmentsAdd.Add(objAdjust)
                        End If
                    Else
                        Me.mlstRL1AdjustmentsEdit.Add(objAdjust)
                    End If

                End If
            Next
        End With

        Return True
    End Function

    ''' <summary>
    ''' Saves only when the dirty helper reports changes. A clean form still returns OK. Any failure
    ''' shows the error from glbError and leaves the form open.
    ''' </summary>
    Private Function SaveRL1Adjustments() As Boolean
        If Not Me.mobjDirtyHelper.IsDirty() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Return True
        End If

        If Not MapFromGridRL1() Then
            glbError.ShowError()
            Return False
        End If

        ' Inserts run before updates. If the insert fails, no updates are attempted.
        If Not mgrGXEmployees.InsertEmployeeManualAdjustmentRL1List(Me.mlstRL1AdjustmentsAdd) Then
            glbError.ShowError()
            Return False
        End If

        If Not mgrGXEmployees.UpdateEmployeeManualAdjustmentRL1List(Me.mlstRL1AdjustmentsEdit) Then
            glbError.ShowError()
            Return False
        End If

        ' Clear the dirty helper so we don't prompt to save again when exiting the form.
        Me.mobjDirtyHelper.IsDirty = False
        ' Setting DialogResult on the modal form closes it and returns OK to the ShowDialog
        ' caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Return True
    End Function

    ''' <summary>
    ''' Save T4 Adjustments.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveT4Adjustments() As Boolean
        ' Same sequence as SaveRL1Adjustments: a dirty check, then mapping and validation, then
        ' insert, then update.
        If Not Me.mobjDirtyHelper.IsDirty() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Return True
        End If

        If Not MapFromGridT4() Then
            glbError.ShowError()
            Return False
        End If

        If Not mgrGXEmployees.InsertEmployeeManualAdjustmentT4List(Me.mlstT4AdjustmentsAdd) Then
            glbError.ShowError()
            Return False
        End If

        If Not mgrGXEmployees.UpdateEmployeeManualAdjustmentT4List(Me.mlstT4AdjustmentsEdit) Then
            glbError.ShowError()
            Return False
        End If

        ' Clear the dirty helper so we don't prompt to save again when exiting the form.
        Me.mobjDirtyHelper.IsDirty = False
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        Return True
    End Function

    ''' <summary>
    ''' Chooses the save path for the current Mode. On failure the form stays open with the error
    ''' shown.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        If mode = genmPensionableIncomeMode.T4 Then
            SaveT4Adjustments()
        Else
            SaveRL1Adjustments()
        End If
    End Sub


    Private Sub flxMain_Click(sender As Object, e As EventArgs) Handles flxMain.Click
        Me.Cursor = Cursors.WaitCursor
        ' Detaching the change handler during a reset stops the default values written back from
        ' firing it, which would clear the reset flag that Reset sets.
        RemoveHandler flxMain.agxCellChanged, AddressOf flxMain_agxCellChanged
        With flxMain

            If mode = genmPensionableIncomeMode.T4 Then
                ' A MouseRow above 0 excludes the fixed header row.
                If .MouseCol = menmT4Cols.intResetLink And .MouseRow > 0 Then
                    ResetEmployeeValuesT4(.MouseRow)
                End If
            Else
                If .MouseCol = menmRl1Cols.intResetLink And .MouseRow > 0 Then
                    ResetEmployeeValuesRL1(.MouseRow)
                End If
            End If
        End With
        Me.Cursor = Cursors.Default
        AddHandler flxMain.agxCellChanged, AddressOf flxMain_agxCellChanged
    End Sub

    ''' <summary>
    ''' Restores the cached defaults into the row and marks it reset and dirty, so a save stores
    ''' zeros for it. Rows without cached defaults are left unchanged.
    ''' </summary>
    Private Sub ResetEmployeeValuesT4(ByVal intRow As Integer)
        Dim strEmployeeID = CStr(flxMain.Item(intRow, menmT4Cols.intEmployeeId))
        If Me.mdicDefaultValues.ContainsKey(strEmployeeID) Then
            Dim objDefault = Me.mdicDefaultValues(strEmployeeID)


            flxMain.Item(intRow, menmT4Cols.intT4Box24) = objDefault.T4Box24
            flxMain.Item(intRow, menmT4Cols.intT4Box26) = objDefault.T4Box26
            ' Box 56 is restored only for Quebec rows, matching the cells that FillGridT4 leaves
            ' editable.
            If objDefault.TaxTable = "QC" Then
                flxMain.Item(intRow, menmT4Cols.intT4Box56) = objDefault.T4Box56
            End If
            ' ValidateT4 still runs on the reset row, and with zero boxes every check passes
            ' unless a limit is negative.
            flxMain.Item(intRow, menmT4Cols.intResetFlag) = True
            flxMain.Item(intRow, menmT4Cols.intDirtyFlag) = True
        End If
    End Sub

    ''' <summary>
    ''' RL1 version of ResetEmployeeValuesT4, restoring BoxG and BoxI.
    ''' </summary>
    Private Sub ResetEmployeeValuesRL1(ByVal intRow As Integer)
        Dim strEmployeeID = CStr(flxMain.Item(intRow, menmRl1Cols.intEmployeeId))
        If Me.mdicDefaultValues.ContainsKey(strEmployeeID) Then
            Dim objDefault = Me.mdicDefaultValues(strEmployeeID)

            flxMain.Item(intRow, menmRl1Cols.intRL1BoxG) = objDefault.RL1BoxG
            flxMain.Item(intRow, menmRl1Cols.intRL1BoxI) = objDefault.RL1BoxI
            flxMain.Item(intRow, menmRl1Cols.intResetFlag) = True
            flxMain.Item(intRow, menmRl1Cols.intDirtyFlag) = True
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order. Each box must not exceed Box 14; Box 26 must not exceed the
    ''' CPP/QPP limit, Box 24 the EI limit, and Box 56 the PPIP limit. The first failure selects the
    ''' offending cell and sets a single shared error message.
    ''' </summary>
    Private Function ValidateT4(ByVal intRow As Integer, ByVal objAdjustments As clsGXEmployeeManualAdjustmentsT4) As Boolean
        glbError.ClearError()

        ' Employees without cached defaults are accepted without any checks.
        If Not mdicDefaultValues.ContainsKey(objAdjustments.EmployeeID) Then
            Return True
        End If
        Dim objDefault = mdicDefaultValues(objAdjustments.EmployeeID)


        ' For example, with a Box 14 of 50,000, a Box 24 of 60,000 fails here before any limit
        ' check runs.
        If objAdjustments.Box24 > objDefault.T4Box14 Then
            flxMain.agxSelect(intRow, menmT4Cols.intT4Box24)
            glbError.SetError(-1937102987)
            Return False
        End If

        If objAdjustments.Box26 > objDefault.T4Box14 Then
            flxMain.agxSelect(intRow, menmT4Cols.intT4Box26)
            glbError.SetError(-1937102987)
            Return False
        End If

        If objAdjustments.Box56 > objDefault.T4Box14 Then
            flxMain.agxSelect(intRow, menmT4Cols.intT4Box56)
            glbError.SetError(-1937102987)
            Return False
        End If

        If objAdjustments.Box26 > objDefault.MaxCPPQPPEarnings Then
            flxMain.agxSelect(intRow, menmT4Cols.intT4Box26)
            glbError.SetError(-1937102987)
            Return False
        End If

        If objAdjustments.Box24 > objDefault.MaxEIEarnings Then
            flxMain.agxSelect(intRow, menmT4Cols.intT4Box24)
            glbError.SetError(-1937102987)
            Return False
        End If

        If objAdjustments.Box56 > objDefault.MaxPPIPEarnings Then
            flxMain.agxSelect(intRow, menmT4Cols.intT4Box56)
            glbError.SetError(-1937102987)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' RL1 checks: BoxG and BoxI must not exceed BoxA, BoxG must not exceed the CPP/QPP limit, and
    ''' BoxI must not exceed the PPIP limit. Each failure selects the cell and sets the same error.
    ''' </summary>
    Private Function ValidateRL1(ByVal intRow As Integer, ByVal objAdjustments As clsGXEmployeeManualAdjustmentsRL1) As Boolean
        glbError.ClearError()

        If Not mdicDefaultValues.ContainsKey(objAdjustments.EmployeeID) Then
            Return True
        End If
        Dim objDefault = mdicDefaultValues(objAdjustments.EmployeeID)

        If objAdjustments.BoxG > objDefault.RL1BoxA Then
            flxMain.agxSelect(intRow, menmRl1Cols.intRL1BoxG)
            glbError.SetError(-1937102987)
            Return False
        End If

        If objAdjustments.BoxI > objDefault.RL1BoxA Then
            flxMain.agxSelect(intRow, menmRl1Cols.intRL1BoxI)
            glbError.SetError(-1937102987)
            Return False
        End If

        ' BoxG is checked against MaxCPPQPPEarnings, which SetRL1Defaults fills using the same
        ' year split as T4 mode.
        If objAdjustments.BoxG > objDefault.MaxCPPQPPEarnings Then
            flxMain.agxSelect(intRow, menmRl1Cols.intRL1BoxG)
            glbError.SetError(-1937102987)
            Return False
        End If

        If objAdjustments.BoxI > objDefault.MaxPPIPEarnings Then
            flxMain.agxSelect(intRow, menmRl1Cols.intRL1BoxI)
            glbError.SetError(-1937102987)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Blocks editing of cells that FillGridT4 tagged "disabled", which are the Box 56 cells of
    ''' non-Quebec employees.
    ''' </summary>
    Private Sub flxMain_BeforeEdit(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxMain.BeforeEdit
        Dim objFlag As Object = flxMain.GetUserData(e.Row, e.Col)
        If objFlag IsNot Nothing AndAlso TypeOf objFlag Is String AndAlso CStr(objFlag) = "disabled" Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving, whatever the dirty state.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' After loading, any cell change clears the row's reset flag, so a hand edit after a Reset
    ''' saves the edited values rather than zeros. It also marks the row and the form dirty.
    ''' </summary>
    Private Sub flxMain_agxCellChanged(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxMain.agxCellChanged
        If mblnLoaded Then
            With flxMain

                ' The handler detaches itself while writing the flag cells, so those writes do not
                ' re-enter it.
                RemoveHandler flxMain.agxCellChanged, AddressOf flxMain_agxCellChanged

                If mode = genmPensionableIncomeMode.T4 Then
                    flxMain.Item(e.Row, menmT4Cols.intResetFlag) = False

                    ' Set dirty flag since box values were updated
                    flxMain.Item(e.Row, menmT4Cols.intDirtyFlag) = True
                Else
                    flxMain.Item(e.Row, menmRl1Cols.intResetFlag) = False

                    ' Set dirty flag since box values were updated
                    flxMain.Item(e.Row, menmRl1Cols.intDirtyFlag) = True
                End If

                ' mobjDirtyHelper.IsDirty is the flag the save methods check. mblnDirty is only
                ' assigned in this class.
                mblnDirty = True
                Me.mobjDirtyHelper.IsDirty = True
                AddHandler flxMain.agxCellChanged, AddressOf flxMain_agxCellChanged

            End With

        End If

    End Sub


End Class
