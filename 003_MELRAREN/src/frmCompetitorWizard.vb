' Runs a five-step import wizard. It reads customer, supplier and employee files through reader
' classes chosen by mode, lets the user pick records in grids, and inserts the checked ones. Next
' and Back move mintStep through menmStep and skip pages for file types left blank. SetMaxStep
' recomputes mintStepMax from the chosen files, the checked grid rows and the vacation account,
' and EnableButtons gates Next and Finish from it. Leaving the first page calls GetData, which
' reloads only when the pickers on tbpSelect are dirty, merges suppliers into the contact list and
' refills the grids. Finish calls SaveData, which finds each checked row's list item by the ID in
' hidden column 0 and reports counts of records added and failed.
Imports GARDENIA
Imports C1.Win.C1FlexGrid
Imports System.Text

Friend Class frmCompetitorWizard
    Inherits frmBase

    ''' <summary>
    ''' Selects which reader classes GetData creates, the title and items captions, and the help
    ''' parameter. SetControls reads it only during Load, so the employee picker caption follows the
    ''' mode only when Mode is set before the form loads.
    ''' </summary>
    Friend Enum enmMode
        intSimply = 0
        intQuickbooks = 1
    End Enum
    ''' <summary>
    ''' The numeric order matters: SetCaptions, EnableButtons and SetMaxStep compare steps with &lt;
    ''' and &gt;, so the values must stay in page order.
    ''' </summary>
    Private Enum menmStep
        intItems = 0
        intContacts = 1
        intEmployees = 2
        intEmployeeSettings = 3
        intFinish = 4
    End Enum
    ''' <summary>
    ''' Index values into imgGraphics.Images for the step indicator pictures.
    ''' </summary>
    Private Enum menmImg
        intChecked = 0
        intCurrent = 1
        intEmpty = 2
    End Enum
    Private Enum menmCardCols
        intName = 0
        intAddress = 1
    End Enum
    Private Enum menmFileType
        intCustomers = 0
        intSuppliers = 1
        intEmployees = 2
    End Enum
    ''' <summary>
    ''' Column indexes matching the order in which FormatGrid adds columns: 0 holds the record ID, 1
    ''' the selection check, 2 the name, and 3 to 5 the type checkboxes. The employee grid uses only
    ''' 0 to 2.
    ''' </summary>
    Public Enum meCols ' flxCustomers (Contacts)
        iNo = 0
        iSelected = 1
        iName = 2
        iCustomer = 3
        iSupplier = 4
        iPersonal = 5
    End Enum
    ''' <summary>
    ''' Watches the controls on tbpSelect. GetData reloads the files only while this reports dirty,
    ''' so grid selections survive Back and Next when no picker changed.
    ''' </summary>
    Private mobjDirtyHelper As New DirtyHelper
    Private mblnControlsSet As Boolean
    Private mblnLoading As Boolean = True
    ''' <summary>
    ''' Current page. It starts at intItems because an enum field defaults to 0.
    ''' </summary>
    Private mintStep As menmStep
    ''' <summary>
    ''' Furthest page Next may reach. EnableButtons disables Next once mintStep reaches it.
    ''' </summary>
    Private mintStepMax As menmStep
    Private mintSteps As Integer = 4
    ''' <summary>
    ''' Contacts merged from the customer and supplier files. It stays Nothing until one of those
    ''' files loads, and SaveData skips contacts while it is Nothing.
    ''' </summary>
    Private mlstContacts As List(Of clsGXContacts)
    Private mlstEmployees As List(Of clsGXEmployees)
    Private marlPayTypes As ArrayList
    Private mstrLastFolder As String
    ''' <summary>
    ''' Starts at 0, not -1, so a fill before any header click sorts by column 0, the hidden ID,
    ''' ascending. AfterSort overwrites it with the column the user clicked.
    ''' </summary>
    Private mintCustomerLastSort As Integer
    Private mintCustomerLastSortDirection As SortFlags = SortFlags.Ascending
    ''' <summary>
    ''' Direction of the next Select All click. It is reset to False after each fill because the
    ''' fill checks the non-duplicate rows, so the first click deselects them.
    ''' </summary>
    Private mblnCustomerNextClickIsSelectAll As Boolean = False
    Private mintEmployeeLastSort As Integer
    Private mintEmployeeLastSortDirection As SortFlags = SortFlags.Ascending
    Private mblnEmployeeNextClickIsSelectAll As Boolean = False


    Private mintMode As enmMode
    Private cfntLargeBold As New Font("Arial", 10, FontStyle.Bold)
    Private cfntSmallBold As New Font("Arial", 9, FontStyle.Bold)
    Private cfntLargeRegular As New Font("Arial", 10, FontStyle.Regular)
    Private cfntMediumRegular As New Font("Arial", 9, FontStyle.Regular)

    ''' <summary>
    ''' Setting the mode refreshes only the mode-dependent strings at once. It does not reload data
    ''' or re-run SetControls.
    ''' </summary>
    Friend WriteOnly Property Mode() As enmMode
        Set(ByVal value As enmMode)
            mintMode = value
            UpdateModeStrings()
        End Set
    End Property
    ''' <summary>
    ''' Order matters. Texts come before SetControls, which sets up the file pickers. The grids are
    ''' formatted before SetMaxStep counts their checks. Dirty tracking is attached only after
    ''' defaults are set. SetPanel then shows the page for mintStep, which is intItems at this
    ''' point.
    ''' </summary>
    Private Sub frm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        AESetupBase(Me)
        SetGuiStrings()
        SetGuiStrings2()

        SetControls()
        LoadCombos()
        FormatGrids()
        SetDefaults()

        InitDirty()
        SetPanel()
        SetMaxStep()
        EnableButtons()

        AESetupResize()

        mblnLoading = False
    End Sub
    Private Sub UpdateModeStrings()
        SetGuiStrings2()

    End Sub

    ''' <summary>
    ''' The customer and duplicate grids share one comma-separated caption string. The duplicate
    ''' grid gets read-only checkboxes and needChoice False, and its read-only boxes stop edits to
    ''' the type flags there.
    ''' </summary>
    Private Sub FormatGrids()

        FormatGrid(cflxCustomerGrid, utlMsg.GetString(-1312212219, "", "", ""), True, True)

        FormatGrid(cflxDuplicateGrid, utlMsg.GetString(-1312212219, "", "", ""), True, False, False)

        FormatGrid(cflxEmployeeGrid, utlMsg.GetString(1420539419, "", "", ""), False, False)

    End Sub

    ''' <summary>
    ''' Splits the caption string on commas. It needs at least six parts when type checkboxes are
    ''' added and three otherwise, or the aCaptions indexing fails. Columns are added in the same
    ''' order as meCols.
    ''' </summary>
    Private Sub FormatGrid(ByRef ctl As agxFlexGrid, _
                           ByVal strCaptionString As String, _
                           ByVal needsTypesCheckboxes As Boolean, _
                           ByVal IsEditable As Boolean, _
                           Optional ByVal needChoice As Boolean = True)

        Dim aCaptions() As String
        aCaptions = Split(strCaptionString, ",")
        With ctl
            .agxInitializeGrid()
            .ExtendLastCol = False
            .SelectionMode = SelectionModeEnum.Cell
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, aCaptions(0), 0, False) ' HIDDEN
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnlyCentre, aCaptions(1), 18, needChoice) ' SELECTED

            If needsTypesCheckboxes Then
                ' When needChoice is False, the 18-pixel selection column's width goes to the name
                ' column: 350 + 18 = 368 here, and 525 + 18 = 543 for the single name column
                ' below.
                .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, aCaptions(2), If(needChoice, 350, 368), True) ' Name
                .agxAddCol(If(IsEditable, agxFlexGrid.meStyle.iCheckBox, agxFlexGrid.meStyle.iCheckBoxReadOnly), aCaptions(3), 58, True) ' Customer
                .agxAddCol(If(IsEditable, agxFlexGrid.meStyle.iCheckBox, agxFlexGrid.meStyle.iCheckBoxReadOnly), aCaptions(4), 58, True) ' Supplier
                .agxAddCol(If(IsEditable, agxFlexGrid.meStyle.iCheckBox, agxFlexGrid.meStyle.iCheckBoxReadOnly), aCaptions(5), 58, True) ' Personal
            Else
                .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, aCaptions(2), If(needChoice, 525, 543), True)
            End If

            .agxAllowSorting = AllowSortingEnum.SingleColumn
            .ShowSortPosition = ShowSortPositionEnum.Both
        End With
        ' Named styles that HighlightRow applies to whole rows. Its lookups fail if these are not
        ' added first.
        ctl.Styles.Add("SELECTED").BackColor = Color.LightBlue
        ctl.Styles.Add("UNSELECTED").BackColor = Color.White

    End Sub
    ''' <summary>
    ''' Sends each contact flagged by IsDuplicate to the duplicate grid, unchecked, and every other
    ''' contact to the customer grid, checked. k and l count rows separately so each grid fills from
    ''' its own first data row. Both grids are re-sorted by the last column and order the user chose
    ''' on the customer grid.
    ''' </summary>
    Private Sub FillCustomerGrid()
        Dim objData As clsGXContacts

        With cflxCustomerGrid

            .BeginUpdate()
            cflxDuplicateGrid.BeginUpdate()
            .agxClearRows()
            cflxDuplicateGrid.agxClearRows()

            Dim k As Integer = .agxFirstRow
            Dim l As Integer = cflxDuplicateGrid.agxFirstRow

            For Each objData In mlstContacts

                If mgrGXContacts.IsDuplicate(objData) Then

                    cflxDuplicateGrid.agxAddRow()
                    cflxDuplicateGrid(l, meCols.iNo) = objData.ContactID
                    HighlightRow(cflxDuplicateGrid, l, False)
                    cflxDuplicateGrid(l, meCols.iName) = objData.ListName
                    cflxDuplicateGrid(l, meCols.iCustomer) = objData.IsActiveCustomer
                    cflxDuplicateGrid(l, meCols.iSupplier) = objData.IsActiveSupplier
                    cflxDuplicateGrid(l, meCols.iPersonal) = objData.IsActivePersonal
                    l += 1

                Else

                    .agxAddRow()

                    cflxCustomerGrid(k, meCols.iNo) = objData.ContactID
                    HighlightRow(cflxCustomerGrid, k, True)
                    cflxCustomerGrid(k, meCols.iName) = objData.ListName
                    cflxCustomerGrid(k, meCols.iCustomer) = objData.IsActiveCustomer
                    cflxCustomerGrid(k, meCols.iSupplier) = objData.IsActiveSupplier
                    cflxCustomerGrid(k, meCols.iPersonal) = objData.IsActivePersonal
                    k += 1

                End If
            Next
            ' The rows just added to the customer grid are all checked, so the next Select All
            ' click has to deselect.
            mblnCustomerNextClickIsSelectAll = False

            If mintCustomerLastSort <> -1 Then
                cflxCustomerGrid.Sort(mintCustomerLastSortDirection, mintCustomerLastSort)
                cflxDuplicateGrid.Sort(mintCustomerLastSortDirection, mintCustomerLastSort)
            End If
            .EndUpdate()
            cflxDuplicateGrid.EndUpdate()
            UpdateSelectedQueued(cflxCustomerGrid, True)

        End With


    End Sub
    ''' <summary>
    ''' Keeps every employee in one grid. Those with no possible duplicate start checked. The others
    ''' start unchecked and get an extra marker string appended to the name.
    ''' </summary>
    Private Sub FillEmployeeGrid()
        Dim objData As clsGXEmployees
        Dim lngRow As Integer

        With cflxEmployeeGrid

            .BeginUpdate()
            ' Keeps only the fixed header row, so data rows start at row 1, matching lngRow.
            .Rows.Count = 1

            lngRow = 1
            For Each objData In mlstEmployees
                cflxEmployeeGrid.agxAddRow()

                cflxEmployeeGrid(lngRow, meCols.iNo) = objData.EmployeeID

                If Not mgrGXEmployees.PossibleDuplicateExists(objData) Then
                    HighlightRow(cflxEmployeeGrid, lngRow, True)
                    cflxEmployeeGrid(lngRow, meCols.iName) = objData.FirstName & " " & objData.LastName
                Else
                    HighlightRow(cflxEmployeeGrid, lngRow, False)
                    cflxEmployeeGrid(lngRow, meCols.iName) = objData.FirstName & " " & objData.LastName & " " & utlMsg.GetString(654371976, "", "", "")
                End If

                lngRow = lngRow + 1
            Next
            mblnEmployeeNextClickIsSelectAll = False

            If mintEmployeeLastSort <> -1 Then
                cflxEmployeeGrid.Sort(mintEmployeeLastSortDirection, mintEmployeeLastSort)
            End If
            .EndUpdate()
            UpdateSelectedQueued(cflxEmployeeGrid, True)

        End With


    End Sub

    ''' <summary>
    ''' Sets the check in column 1 and paints every column of the row with the matching named style.
    ''' It ends with SetMaxStep because the number of checked rows decides how far Next may go.
    ''' </summary>
    Private Sub HighlightRow(ByRef ctl As agxFlexGrid, ByVal iRow As Integer, ByVal bSelected As Boolean)
        Dim oRange As CellRange

        With ctl

            oRange = .GetCellRange(iRow, 0, iRow, ctl.agxColCount - 1)
            If bSelected Then
                .SetCellCheck(iRow, 1, CheckEnum.Checked)
                oRange.Style = .Styles("SELECTED")
            Else
                .SetCellCheck(iRow, 1, CheckEnum.Unchecked)
                oRange.Style = .Styles("UNSELECTED")
            End If

        End With

        SetMaxStep()

    End Sub

    ''' <summary>
    ''' A click on a data row in columns 0 to 2 toggles that row's selection and cancels the grid's
    ''' own handling. Clicks on the type checkboxes in columns 3 to 5, or on header rows, pass
    ''' through to the grid.
    ''' </summary>
    Private Sub cflx_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles cflxCustomerGrid.BeforeMouseDown, _
                                                                                                                             cflxDuplicateGrid.BeforeMouseDown, _
                                                                                                                             cflxEmployeeGrid.BeforeMouseDown
        Dim ctl As agxFlexGrid = DirectCast(sender, agxFlexGrid)

        With ctl
            If .MouseRow >= .Rows.Fixed Then
                If .MouseCol <= 2 Then 'datacolumn only
                    SetRowSelection(ctl, .MouseRow)
                    e.Cancel = True
                    UpdateSelectedQueued(ctl)
                End If
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns how many rows from row 1 down have column 1 checked. For example, 5 rows with 2
    ''' checked return 2. SetMaxStep tests the result only for zero.
    ''' </summary>
    Private Function UpdateSelectedQueued(ByVal ctl As C1FlexGrid, Optional ByVal blnUpdateScreen As Boolean = True) As Integer

        Dim intChecked As Integer = 0

        With ctl

            For lngRow As Integer = 1 To .Rows.Count - 1
                If .GetCellCheck(lngRow, 1) = CheckEnum.Checked Then
                    intChecked += 1
                End If
            Next
        End With

        Return intChecked

    End Function

    ''' <summary>
    ''' Remembers the sort so FillCustomerGrid can re-apply it to both contact grids after a reload.
    ''' </summary>
    Private Sub cflxCustomerGrid_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles cflxCustomerGrid.AfterSort
        mintCustomerLastSort = e.Col
        mintCustomerLastSortDirection = e.Order
    End Sub
    ''' <summary>
    ''' Remembers the sort so FillEmployeeGrid can re-apply it after a reload.
    ''' </summary>
    Private Sub cflxEmployeeGrid_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) Handles cflxEmployeeGrid.AfterSort
        mintEmployeeLastSort = e.Col
        mintEmployeeLastSortDirection = e.Order
    End Sub

    ''' <summary>
    ''' Applies one direction to every data row and then flips the flag, so clicks alternate between
    ''' select all and deselect all. Passing an explicit value keeps SetRowSelection from moving
    ''' focus once per row.
    ''' </summary>
    Private Sub btnCustomerGridSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomerGridSelectAll.Click

        With cflxCustomerGrid
            For i As Integer = 1 To .Rows.Count - 1
                If mblnCustomerNextClickIsSelectAll = True Then
                    SetRowSelection(cflxCustomerGrid, i, "SELECT")
                Else
                    SetRowSelection(cflxCustomerGrid, i, "DESELECT")
                End If
            Next
        End With

        mblnCustomerNextClickIsSelectAll = Not mblnCustomerNextClickIsSelectAll
        UpdateSelectedQueued(cflxCustomerGrid, True)

    End Sub
    ''' <summary>
    ''' Same alternating select or deselect as the customer button, tracked by its own flag.
    ''' </summary>
    Private Sub btnEmployeeGridSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmployeeGridSelectAll.Click

        With cflxEmployeeGrid
            For i As Integer = 1 To .Rows.Count - 1
                If mblnEmployeeNextClickIsSelectAll = True Then

                    SetRowSelection(cflxEmployeeGrid, i, "SELECT")
                Else
                    SetRowSelection(cflxEmployeeGrid, i, "DESELECT")

                End If
            Next
        End With

        mblnEmployeeNextClickIsSelectAll = Not mblnEmployeeNextClickIsSelectAll
        UpdateSelectedQueued(cflxEmployeeGrid, True)

    End Sub

    ''' <summary>
    ''' An empty sValue toggles the row from its current check and then selects and focuses it.
    ''' "SELECT" always checks. Any other value, including "DESELECT", unchecks. For example, a
    ''' click on an unchecked row with sValue empty checks and highlights it.
    ''' </summary>
    Private Sub SetRowSelection(ByVal ctl As agxFlexGrid, ByVal iRow As Integer, Optional ByVal sValue As String = "")

        If sValue = "SELECT" Or _
            (sValue = String.Empty And ctl.GetCellCheck(iRow, 1) = CheckEnum.Unchecked) Then
            HighlightRow(ctl, iRow, True)

        Else
            HighlightRow(ctl, iRow, False)

        End If
        If sValue = String.Empty Then
            ctl.Select(iRow, 0)
            ctl.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Sets fixed fonts, title positions and picker setup. The employee picker caption depends on
    ''' mintMode, which is read here once during Load.
    ''' </summary>
    Private Sub SetControls()

        picStepCustomers.BorderStyle = BorderStyle.None
        picStepEmployees.BorderStyle = BorderStyle.None
        picStepEmployeeSettings.BorderStyle = BorderStyle.None
        picStepFinish.BorderStyle = BorderStyle.None
        picStepItems.BorderStyle = BorderStyle.None

        lblStepCustomers.Font = cfntLargeBold
        lblStepEmployees.Font = cfntLargeBold
        lblStepEmployeeSettings.Font = cfntLargeBold
        lblStepFinish.Font = cfntLargeBold
        lblStepItems.Font = cfntLargeBold

        lblContactsTitle.Font = cfntLargeRegular
        lblEmployeesTitle.Font = cfntLargeRegular
        lblEmployeeSettingsTitle.Font = cfntLargeRegular
        lblFinishTitle.Font = cfntLargeRegular
        lblItemsTitle.Font = cfntLargeRegular

        linBottom.BackColor = Color.Gainsboro
        linTop.BackColor = Color.Gainsboro

        lblAgExpert.Font = cfntMediumRegular

        lblItemsTitle.Location = New Point(8, 8)

        lblContactsTitle.Location = New Point(8, 8)
        lblEmployeesTitle.Location = New Point(8, 8)
        lblEmployeeSettingsTitle.Location = New Point(8, 8)

        lblFinishTitle.Location = New Point(8, 8)

        lblCustomers.Font = cfntMediumRegular

        lblSuppliers.Font = cfntMediumRegular

        lblEmployees.Font = cfntMediumRegular

        If Not glbCulture.IsEnglish Then
            ' smaller squished fonts for translations
            lblStepItems.Font = cfntSmallBold
            lblStepCustomers.Font = cfntSmallBold
            lblStepEmployees.Font = cfntSmallBold
            lblStepEmployeeSettings.Font = cfntSmallBold
            lblStepFinish.Font = cfntSmallBold
        End If

        ' Limits the vacation account picker to the search type named UserPostableExpense.
        bizVacExpAcct.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableExpense, False)
        Dim strAccountCaption As String = utlMsg.GetString(1690528462, "", "", "")
        Dim strCaption As String = utlMsg.GetString(-1489572074, "", "", "")
        Dim strCaptionEmployee As String = utlMsg.GetString(1087900015, "", "", "")

        'Set-up

        filImportCustomers.AESetup(strCaption, strAccountCaption, "", True)
        ' Customers and suppliers share one caption. The employee picker uses its own caption only
        ' in the intQuickbooks mode.
        filImportSuppliers.AESetup(strCaption, strAccountCaption, "", True)
        If mintMode = enmMode.intQuickbooks Then
            filImportEmployees.AESetup(strCaptionEmployee, strAccountCaption, "", True)
        Else
            filImportEmployees.AESetup(strCaption, strAccountCaption, "", True)
        End If

        mblnControlsSet = True

    End Sub

    ''' <summary>
    ''' Fills the default pay type list. SaveData passes the chosen value to every imported
    ''' employee.
    ''' </summary>
    Private Sub LoadCombos()

        cboPayType.AESetup(mgrGXPayTypes.GetAllAsListItems(), True)

    End Sub

    ''' <summary>
    ''' When vacation pay is not used, the account picker and its label are hidden. SetMaxStep then
    ''' does not require an account before Finish.
    ''' </summary>
    Private Sub SetDefaults()

        If mgrGXPayrollSettings.VacationPayUsed Then
            bizVacExpAcct.AEValue = mgrGXEmployees.GetDefaultVacationExpAcctId()
        Else
            bizVacExpAcct.Visible = False
            lblVacExpAcctName.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The title gets the step number and a fixed total of 5. Pages before the current one get the
    ''' checked image, the current one the current image, and later ones the empty image. For
    ''' example, at intEmployees, items and contacts are checked, employees is current, and settings
    ''' and finish are empty. Finish is never shown as checked.
    ''' </summary>
    Private Sub SetCaptions(ByVal intStep As Integer)

        If mintMode = enmMode.intSimply Then
            Me.Text = utlMsg.GetString(981046546, intStep, 5, "")
        Else
            Me.Text = utlMsg.GetString(-643944381, intStep, 5, "")

        End If

        ' 1. choose items

        If mintStep > menmStep.intItems Then
            picStepItems.Image = imgGraphics.Images(menmImg.intChecked)
        ElseIf mintStep = menmStep.intItems Then
            picStepItems.Image = imgGraphics.Images(menmImg.intCurrent)
        Else
            picStepItems.Image = imgGraphics.Images(menmImg.intEmpty)

        End If

        ' 2. Customers
        If mintStep > menmStep.intContacts Then
            picStepCustomers.Image = imgGraphics.Images(menmImg.intChecked)
        ElseIf mintStep = menmStep.intContacts Then
            picStepCustomers.Image = imgGraphics.Images(menmImg.intCurrent)
        Else
            picStepCustomers.Image = imgGraphics.Images(menmImg.intEmpty)

        End If

        ' 3. employees
        If mintStep > menmStep.intEmployees Then
            picStepEmployees.Image = imgGraphics.Images(menmImg.intChecked)
        ElseIf mintStep = menmStep.intEmployees Then
            picStepEmployees.Image = imgGraphics.Images(menmImg.intCurrent)
        Else
            picStepEmployees.Image = imgGraphics.Images(menmImg.intEmpty)

        End If

        ' 4. payroll options
        If mintStep > menmStep.intEmployeeSettings Then
            picStepEmployeeSettings.Image = imgGraphics.Images(menmImg.intChecked)
        ElseIf mintStep = menmStep.intEmployeeSettings Then
            picStepEmployeeSettings.Image = imgGraphics.Images(menmImg.intCurrent)
        Else
            picStepEmployeeSettings.Image = imgGraphics.Images(menmImg.intEmpty)

        End If

        ' 5. finish
        If mintStep = menmStep.intFinish Then
            picStepFinish.Image = imgGraphics.Images(menmImg.intCurrent)
        Else
            picStepFinish.Image = imgGraphics.Images(menmImg.intEmpty)

        End If
    End Sub

    ''' <summary>
    ''' Only controls on the first page mark the wizard dirty, so only a change of the chosen files
    ''' triggers a reload.
    ''' </summary>
    Private Sub InitDirty()

        mobjDirtyHelper.CreateEvents(tbpSelect)

    End Sub

    ''' <summary>
    ''' Returns False when a reader returns Nothing. In that case the picker is flagged, the
    ''' reader's error is shown and dirty stays set, so the next try reloads. Return 0 converts to
    ''' False. Suppliers are merged into the customer list, and both grids are refilled only when
    ''' some contacts loaded.
    ''' </summary>
    Private Function GetData() As Boolean
        ' Checks whether the user wants to advance to the next step. If so, then:
        ' 1. Get The list of contacts and populate grid.
        ' 2. Get The list of employees and populate grid.

        Dim intError As Integer

        ' Nothing changed on the first page since the last load, so the existing grids and
        ' selections are kept.
        If Not mobjDirtyHelper.IsDirty Then
            Return True ' treated as a success (i.e. not to redisplay screen)
        End If

        ' Get new data
        mlstContacts = Nothing
        ' Both lists are discarded before reloading, so a file the user cleared no longer
        ' contributes records.
        mlstEmployees = Nothing

        ' The error flag is cleared before each attempt, so an earlier failure does not stay
        ' marked after a successful reload.
        filImportCustomers.AEInError = False

        If filImportCustomers.AEValue <> String.Empty Then
            If mintMode = enmMode.intSimply Then
                Dim mgrS As IAEDataExternal(Of clsGXContacts) = New mgrSimplyContacts
                Dim lstSimplyCustomers As List(Of clsGXContacts) = mgrS.GetList(filImportCustomers.AEValue, mgrGXStatic.genmContactType.Customer)
                If (lstSimplyCustomers Is Nothing) Then
                    filImportCustomers.AEInError = True
                    intError = mgrS.intError
                    utlMsg.ShowErrorMessage(intError, "", "")
                    Refresh()
                    Return 0
                End If
                mlstContacts = lstSimplyCustomers
            Else
                Dim mgrQ As IAEDataExternal(Of clsGXContacts) = New mgrQuickbooksContacts
                Dim lstQuickbooksCustomers As List(Of clsGXContacts) = mgrQ.GetList(filImportCustomers.AEValue, mgrGXStatic.genmContactType.Customer)
                If (lstQuickbooksCustomers Is Nothing) Then
                    filImportCustomers.AEInError = True
                    intError = mgrQ.intError
                    utlMsg.ShowErrorMessage(intError, "", "")
                    Refresh()
                    Return 0
                End If
                mlstContacts = lstQuickbooksCustomers
            End If

        End If

        filImportSuppliers.AEInError = False

        If filImportSuppliers.AEValue <> String.Empty Then

            If mintMode = enmMode.intSimply Then
                Dim mgrS As IAEDataExternal(Of clsGXContacts) = New mgrSimplyContacts
                Dim lstSimplySuppliers As List(Of clsGXContacts) = mgrS.GetList(filImportSuppliers.AEValue, mgrGXStatic.genmContactType.Supplier)
                If (lstSimplySuppliers Is Nothing) Then
                    filImportSuppliers.AEInError = True
                    intError = mgrS.intError
                    utlMsg.ShowErrorMessage(intError, "", "")
                    Refresh()
                    Return 0
                End If

                ' Without a customer file, the supplier list becomes the contact list unchanged.
                If mlstContacts Is Nothing Then
                    mlstContacts = lstSimplySuppliers
                Else
                    For Each objContact As clsGXContacts In lstSimplySuppliers
                        ' A supplier matches an existing contact only when CompanyName, FirstName
                        ' and LastName are all equal. A match only sets IsActiveSupplier on the
                        ' existing contact, so a customer and supplier with the same three names
                        ' become one row flagged as both. Any other supplier is appended.
                        Dim intI As Integer = mlstContacts.FindIndex(Function(x) x.CompanyName = objContact.CompanyName And x.FirstName = objContact.FirstName And x.LastName = objContact.LastName)
                        If intI <> -1 Then
                            mlstContacts(intI).IsActiveSupplier = True
                        Else
                            mlstContacts.Add(objContact)
                        End If
                    Next
                End If
            Else
                Dim mgrQ4 As IAEDataExternal(Of clsGXContacts) = New mgrQuickbooksContacts
                Dim lstQuickbooksSuppliers As List(Of clsGXContacts) = mgrQ4.GetList(filImportSuppliers.AEValue, mgrGXStatic.genmContactType.Supplier)
                If (lstQuickbooksSuppliers Is Nothing) Then
                    filImportSuppliers.AEInError = True
                    intError = mgrQ4.intError
                    utlMsg.ShowErrorMessage(intError, "", "")
                    Refresh()
                    Return 0
                End If

                If mlstContacts Is Nothing Then
                    mlstContacts = lstQuickbooksSuppliers
                Else
                    For Each objContact As clsGXContacts In lstQuickbooksSuppliers
                        ' Same three-field merge as the intSimply branch: a match sets
                        ' IsActiveSupplier, and a non-match is appended.
                        Dim intI As Integer = mlstContacts.FindIndex(Function(x) x.CompanyName = objContact.CompanyName And x.FirstName = objContact.FirstName And x.LastName = objContact.LastName)
                        If intI <> -1 Then
                            mlstContacts(intI).IsActiveSupplier = True
                        Else
                            mlstContacts.Add(objContact)
                        End If
                    Next
                End If

            End If
        End If

        ' Without a customer or supplier file the contact grids are left as they are.
        If mlstContacts IsNot Nothing Then
            FillCustomerGrid()
        End If



        ' Employees load independently of contacts. A failure here returns after contacts have
        ' already been reloaded and shown.
        filImportEmployees.AEInError = False

        If filImportEmployees.AEValue <> String.Empty Then
            ' call manager specific to type
            If mintMode = enmMode.intSimply Then
                Dim mgrEmps As IAEDataExternal(Of clsGXEmployees) = New mgrSimplyEmployees
                mlstEmployees = mgrEmps.GetList(filImportEmployees.AEValue, mgrGXStatic.genmContactType.Customer)

                If (mlstEmployees Is Nothing) Then
                    filImportEmployees.AEInError = True
                    intError = mgrEmps.intError
                    utlMsg.ShowErrorMessage(intError, "", "")
                    Refresh()
                    Return 0
                End If

                FillEmployeeGrid()
            Else
                Dim mgrEmps As IAEDataExternal(Of clsGXEmployees) = New mgrQuickbooksEmployees
                mlstEmployees = mgrEmps.GetList(filImportEmployees.AEValue, mgrGXStatic.genmContactType.Customer)

                If (mlstEmployees Is Nothing) Then
                    filImportEmployees.AEInError = True
                    intError = mgrEmps.intError
                    utlMsg.ShowErrorMessage(intError, "", "")
                    Refresh()
                    Return 0
                End If

                FillEmployeeGrid()

            End If
        End If

        ' Marks the first page clean so that returning to it and pressing Next again skips the
        ' reload. The maximum step is then recomputed against the new grid contents.
        mobjDirtyHelper.IsDirty = False
        SetMaxStep()
        Return True


    End Function
    ''' <summary>
    ''' Only the first page runs GetData, and a failed load leaves the wizard on that page. Pages
    ''' with nothing to show are skipped by recursing after advancing. For example, with only a
    ''' customer file, Next on contacts moves to employees, recurses to settings, recurses again and
    ''' stops at finish. The settings case never recurses, so the recursion always ends.
    ''' </summary>
    Private Sub NextActionControl()

        Select Case mintStep

            Case menmStep.intItems
                If Not GetData() Then
                    Exit Sub
                End If

                mintStep = menmStep.intContacts
                If filImportCustomers.AEValue = String.Empty And filImportSuppliers.AEValue = String.Empty Then
                    ' customers and suppliers not selected
                    NextActionControl()
                    Exit Sub
                End If

            Case menmStep.intContacts
                mintStep = menmStep.intEmployees
                If filImportEmployees.AEValue = String.Empty Then
                    ' Employees not selected
                    NextActionControl()
                    Exit Sub
                End If

            Case menmStep.intEmployees
                mintStep = menmStep.intEmployeeSettings
                If filImportEmployees.AEValue = String.Empty Then
                    ' Employees not selected
                    NextActionControl()
                    Exit Sub
                End If

            Case menmStep.intEmployeeSettings
                mintStep = menmStep.intFinish

        End Select


        SetPanel()
        EnableButtons()
    End Sub
    ''' <summary>
    ''' Mirrors NextActionControl by recursing past pages whose files were not chosen. For example,
    ''' from finish with only a customer file, Back passes settings and employees and stops on
    ''' contacts. The contacts case never recurses, so the recursion always ends at items or
    ''' earlier.
    ''' </summary>
    Private Sub BackActionControl()

        Select Case mintStep

            Case menmStep.intContacts
                mintStep = menmStep.intItems

            Case menmStep.intEmployees
                mintStep = menmStep.intContacts
                If filImportCustomers.AEValue = String.Empty And filImportSuppliers.AEValue = String.Empty Then
                    ' customers and suppliers not selected
                    BackActionControl()
                    Exit Sub
                End If

            Case menmStep.intEmployeeSettings
                mintStep = menmStep.intEmployees
                If filImportEmployees.AEValue = String.Empty Then
                    ' Employees not selected
                    BackActionControl()
                    Exit Sub
                End If

            Case menmStep.intFinish
                mintStep = menmStep.intEmployeeSettings
                If filImportEmployees.AEValue = String.Empty Then
                    ' Employees not selected
                    BackActionControl()
                    Exit Sub
                End If

        End Select


        SetPanel()
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Shows the tab for mintStep and passes a 1-based step number to the captions. Step intFinish
    ''' (4) shows as 5.
    ''' </summary>
    Private Sub SetPanel()
        Select Case mintStep
            Case menmStep.intItems

                tabMain.SelectedTab = tbpSelect
                SetCaptions(1)


            Case menmStep.intContacts

                tabMain.SelectedTab = tbpContacts
                SetCaptions(2)


            Case menmStep.intEmployees

                tabMain.SelectedTab = tbpEmployees
                SetCaptions(3)


            Case menmStep.intEmployeeSettings

                tabMain.SelectedTab = tbpEmployeeSettings
                SetCaptions(4)


            Case menmStep.intFinish
                tabMain.SelectedTab = tbpFinish
                SetCaptions(5)

        End Select

    End Sub

    ''' <summary>
    ''' Each gate opens the next page. Any chosen file allows contacts. Going past contacts needs no
    ''' customer file or at least one checked customer row. Going past employees needs no employee
    ''' file or a checked employee row. Reaching finish with an employee file needs vacation pay
    ''' unused or an account chosen. For example, a customer file with every row unchecked stops at
    ''' contacts.
    ''' </summary>
    Private Sub SetMaxStep()

        mintStepMax = menmStep.intItems

        If Not (filImportCustomers.AEValue = String.Empty And _
            filImportSuppliers.AEValue = String.Empty And _
            filImportEmployees.AEValue = String.Empty) Then
            ' at least one file selected

            mintStepMax = menmStep.intContacts
            ' The supplier file is not tested here, so a supplier-only import can pass contacts
            ' with no checked rows.
            If filImportCustomers.AEValue = String.Empty OrElse UpdateSelectedQueued(cflxCustomerGrid, False) <> 0 Then
                ' no customer file selected OR rows selected on the Customers grid

                mintStepMax = menmStep.intEmployees
                If filImportEmployees.AEValue = String.Empty OrElse UpdateSelectedQueued(cflxEmployeeGrid, False) <> 0 Then
                    ' no employee file selected OR rows selected on the Employees grid

                    mintStepMax = menmStep.intEmployeeSettings
                    ' Both operands of And are evaluated, so the account value is read even when
                    ' vacation pay is off.
                    If filImportEmployees.AEValue = String.Empty OrElse Not (mgrGXPayrollSettings.VacationPayUsed And bizVacExpAcct.AEValue = String.Empty) Then

                        mintStepMax = menmStep.intFinish
                    End If
                End If
            End If
        End If

        EnableButtons()

    End Sub
    ''' <summary>
    ''' Back is enabled on every page after the first. Next is enabled while the current page is
    ''' below mintStepMax. Finish is enabled only on the last page. NextActionControl does not check
    ''' the maximum itself, so this button state is the only limit.
    ''' </summary>
    Private Sub EnableButtons()

        If mintStep > 0 Then
            btnBack.Enabled = True
        Else
            btnBack.Enabled = False
        End If

        If mintStep < mintStepMax Then
            btnNext.Enabled = True
        Else
            btnNext.Enabled = False
        End If

        If mintStep = menmStep.intFinish Then
            btnFinish.Enabled = True
        Else
            btnFinish.Enabled = False
        End If

    End Sub

    Private Sub btnBack_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click

        BackActionControl()

    End Sub
    Private Sub btnNext_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click

        NextActionControl()

    End Sub
    ''' <summary>
    ''' SaveData as shown returns True on every path, so Finish always closes the form after the
    ''' summary.
    ''' </summary>
    Private Sub btnFinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFinish.Click

        If SaveData() Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Picks the help topic key from the mode.
    ''' </summary>
    Public Overrides Function AEGetHelpParam() As String

        If mintMode = enmMode.intSimply Then
            Return "Simply"
        Else
            Return "QB"
        End If

    End Function
    ''' <summary>
    ''' Choosing a vacation expense account can be what unlocks the finish page, so the maximum is
    ''' recomputed.
    ''' </summary>
    Private Sub agxVacExpAcct_AEItemSelected(sender As Object, e As EventArgs) Handles bizVacExpAcct.AEItemSelected

        SetMaxStep()

    End Sub

    ''' <summary>
    ''' Imports only checked rows of the customer and employee grids. The duplicate grid is not read
    ''' here. Each row is matched back to its list item through the ID in column 0, so sorting does
    ''' not affect the match. Successes and failures are counted separately, and each failure line
    ''' pairs the record name with the first line of the global error.
    ''' </summary>
    Private Function SaveData() As Boolean
        Dim lngAddedContacts As Long
        Dim lngAddFailedContacts As Long
        Dim lngAddedEmployees As Long
        Dim lngAddFailedEmployees As Long
        ' Add new contacts to contact table
        Dim isbFailures As New StringBuilder
        Dim isbFinal As New StringBuilder

        ' adds contacts
        If Not mlstContacts Is Nothing Then
            ' The row index is copied into numRow before the FindIndex lambda captures it.
            For lngRow = 1 To cflxCustomerGrid.agxRowCount
                If cflxCustomerGrid.GetCellCheck(lngRow, 1) = CheckEnum.Checked Then
                    Dim numRow As Integer = lngRow
                    Dim intI As Integer = mlstContacts.FindIndex(Function(x) x.ContactID = CStr(cflxCustomerGrid(numRow, meCols.iNo)))
                    If intI <> -1 Then


                        Dim objData = mlstContacts.Item(intI)
                        ' The type flags are taken from the grid checkboxes rather than the file,
                        ' so the user's edits on the contacts page are what gets inserted.
                        objData.IsActiveCustomer = CBool(cflxCustomerGrid(lngRow, meCols.iCustomer))
                        objData.IsActiveSupplier = CBool(cflxCustomerGrid(lngRow, meCols.iSupplier))
                        objData.IsActivePersonal = CBool(cflxCustomerGrid(lngRow, meCols.iPersonal))


                        ' The global error is cleared before each insert, so a failure message
                        ' belongs to this record and not an earlier one.
                        glbError.ClearError()
                        If mgrGXContacts.InsertContact(objData) Then
                            lngAddedContacts += 1
                        Else
                            isbFailures.AppendFormat("{0} : {1}", objData.ListName, glbError.ErrorMessageToFirstCrlf)
                            isbFailures.AppendLine()
                            lngAddFailedContacts += 1
                        End If
                    End If

                End If
            Next
        End If

        If (lngAddedContacts + lngAddFailedContacts > 0) Then

            ' Writes one summary line with the added and failed counts, followed by the failure
            ' details collected above.
            isbFinal.AppendLine(utlMsg.GetString(1538091240, lngAddedContacts.ToString, lngAddFailedContacts.ToString, ""))
            If isbFailures.Length > 0 Then
                isbFinal.Append(isbFailures)
            End If
        End If

        ' Empties the failure builder so the employee section lists only employee failures.
        isbFailures.Length = 0

        ' adds employees
        If Not mlstEmployees Is Nothing Then
            ' The same checked-row lookup as for contacts, using EmployeeID in column 0.
            For lngRow = 1 To cflxEmployeeGrid.agxRowCount
                If cflxEmployeeGrid.GetCellCheck(lngRow, 1) = CheckEnum.Checked Then
                    Dim numRow As Integer = lngRow
                    Dim intI As Integer = mlstEmployees.FindIndex(Function(x) x.EmployeeID = CStr(cflxEmployeeGrid(numRow, meCols.iNo)))
                    If intI <> -1 Then
                        Dim objData = mlstEmployees.Item(intI)
                        ' Each employee gets a fresh employee number from GetNextEmployeeNumber
                        ' just before its insert. Every employee gets the same vacation account
                        ' and default pay type.
                        objData.EmployeeNumber = CStr(mgrGXEmployees.GetNextEmployeeNumber())
                        objData.VacationPayExpenseAccountID = bizVacExpAcct.AEValue


                        glbError.ClearError()
                        If mgrGXEmployees.AddFromImport(objData, cboPayType.AEValue) Then
                            lngAddedEmployees += 1
                        Else
                            isbFailures.AppendFormat("{0} {1} : {2}", objData.FirstName, objData.LastName, glbError.ErrorMessageToFirstCrlf)
                            isbFailures.AppendLine()
                            lngAddFailedEmployees += 1
                        End If
                    End If


                End If
            Next
        End If

        If (lngAddedEmployees + lngAddFailedEmployees > 0) Then

            ' Employee summary line, added after the contact summary in the same message.
            isbFinal.AppendLine(utlMsg.GetString(484683316, lngAddedEmployees.ToString, lngAddFailedEmployees.ToString, ""))
            If isbFailures.Length > 0 Then
                isbFinal.Append(isbFailures)
            End If
        End If

        MsgBox(isbFinal.ToString)

        ' Advise of changes to contact and employees

        If lngAddedContacts > 0 Then
            ' Other listeners are notified only when at least one contact was actually inserted.
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iContactsModified)
        End If

        If lngAddedEmployees > 0 Then
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iEmployeesModified)
        End If

        Return True

    End Function


    ''' <summary>
    ''' Texts that do not depend on the mode. They are set once during Load.
    ''' </summary>
    Private Sub SetGuiStrings()

        btnBack.Text = utlMsg.GetString(-1375393776, "", "", "")
        btnNext.Text = utlMsg.GetString(-1341635938, "", "", "")
        btnFinish.Text = utlMsg.GetString(534297296, "", "", "")

        ' Common to all wizards:

        lblStepEmployeeSettings.Text = utlMsg.GetString(-817115957, "", "", "")
        ' Labels for the step indicator, in page order.
        lblStepFinish.Text = utlMsg.GetString(-1990626445, "", "", "")

        lblStepEmployees.Text = utlMsg.GetString(-1395430535, "", "", "")

        lblStepCustomers.Text = utlMsg.GetString(2087260479, "", "", "")
        lblStepItems.Text = utlMsg.GetString(-1908923818, "", "", "")

        lblEmployees.Text = utlMsg.GetStringAddColon(415505217, "")
        lblSuppliers.Text = utlMsg.GetStringAddColon(-28396065, "")
        lblCustomers.Text = utlMsg.GetStringAddColon(-105987377, "")

        btnCustomerGridSelectAll.Text = utlMsg.GetString(775906841, "", "", "")
        lblCustomerGridHeader.Text = utlMsg.GetString(-1563569948, "", "", "")

        btnEmployeeGridSelectAll.Text = utlMsg.GetString(1329930311, "", "", "")
        lblEmployeeGridHeader.Text = utlMsg.GetString(-2036664105, "", "", "")

        lblDefaultPayType.Text = utlMsg.GetString(-190043399, "", "", "")
        lblVacExpAcctName.Text = utlMsg.GetString(9831677, "", "", "")

        lblFinishTitle.Text = utlMsg.GetString(-1754673487, "", "", "")

        lblAgExpert.Text = utlMsg.GetString(1256762728, "", "", "")

    End Sub

    ''' <summary>
    ''' Texts that depend on the mode or on whether vacation pay is used. The Mode setter re-runs
    ''' it. Because it runs after SetGuiStrings during Load, its lblFinishTitle text replaces the
    ''' earlier one.
    ''' </summary>
    Private Sub SetGuiStrings2()

        If mintMode = enmMode.intSimply Then
            lblItemsTitle.Text = utlMsg.GetString(1322819548, "", "", "")
        Else
            lblItemsTitle.Text = utlMsg.GetString(-2078001685, "", "", "")
        End If


        ' These picker captions are the same ones ClearError restores when a picker is emptied.
        filImportCustomers.Text = utlMsg.GetString(613438497, "", "", "")
        filImportSuppliers.Text = utlMsg.GetString(2077353861, "", "", "")
        filImportEmployees.Text = utlMsg.GetString(-1500588617, "", "", "")

        lblContactsTitle.Text = utlMsg.GetString(-1692958949, "", "", "")

        lblEmployeesTitle.Text = utlMsg.GetString(1627401205, "", "", "")


        lblFinishTitle.Text = utlMsg.GetString(-518099849, "", "", "")

        If mgrGXPayrollSettings.VacationPayUsed Then
            lblEmployeeSettingsTitle.Text = utlMsg.GetString(-65129508, "", "", "")
        Else
            lblEmployeeSettingsTitle.Text = utlMsg.GetString(401350247, "", "", "")
        End If

    End Sub

    ''' <summary>
    ''' Changing the file clears its error flag, restores the caption if the file was cleared, and
    ''' recomputes how far Next may go.
    ''' </summary>
    Private Sub filImportCustomers_AEModified(sender As Object, e As EventArgs) Handles filImportCustomers.AEModified

        ClearError(filImportCustomers, utlMsg.GetString(613438497, "", "", ""))

        SetMaxStep()

    End Sub

    ''' <summary>
    ''' When an employee file is chosen but no pay types exist, an error is shown and SetMaxStep is
    ''' skipped, so the maximum step stays as it was before this change.
    ''' </summary>
    Private Sub filImportEmployees_AEModified(sender As Object, e As EventArgs) Handles filImportEmployees.AEModified

        ClearError(filImportEmployees, utlMsg.GetString(-1500588617, "", "", ""))

        If Not filImportEmployees.AEValue = String.Empty And mgrGXPayTypes.GetArrayListAll.Count = 0 Then
            utlMsg.ShowErrorMessage(-1393031441, "", "")
        Else
            SetMaxStep()
        End If


    End Sub

    Private Sub filImportSuppliers_AEModified(sender As Object, e As EventArgs) Handles filImportSuppliers.AEModified

        ClearError(filImportSuppliers, utlMsg.GetString(2077353861, "", "", ""))

        SetMaxStep()

    End Sub

    ''' <summary>
    ''' Resets the picker's error flag. The default caption comes back only when no file is
    ''' selected, so a chosen file keeps whatever text the picker shows.
    ''' </summary>
    Private Sub ClearError(ByVal ctl As AEPickerLabelFile, ByVal strCaption As String)

        ctl.AEInError = False
        If ctl.AEValue = String.Empty Then
            ctl.Text = strCaption
        End If

    End Sub

End Class
