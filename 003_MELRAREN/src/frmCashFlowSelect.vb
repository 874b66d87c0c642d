' Shows one fiscal year's cash flow list in three side-by-side grids: descriptions on the left,
' twelve month columns in the center and totals on the right. The three grids are kept on the same
' row and scroll position. Mode "P" shows the editable projection and mode "A" shows read-only
' actuals. FillGrid rebuilds every grid from a list and makes it mlstCurrent. Center-grid edits
' write into the clsGXCashFlow object stored on the row, recalculate the totals and refill. Save
' writes the projected list, and a dirty flag drives the save prompts on fiscal-year change, Setup
' and closing.
Imports MELRAREN.Extensions

Friend Class frmCashFlowSelect
    Implements IAEForm

#Region "Class Variables"
    ''' <summary>
    ''' Points at whichever list FillGrid last displayed; the Auto fill, Clear and Print dialogs
    ''' receive this list.
    ''' </summary>
    Private mlstCurrent As List(Of clsGXCashFlow)   'The cash flow list currently displayed
    ''' <summary>
    ''' Projected list, the one Save writes and center edits change; Nothing means it must be
    ''' reloaded before display.
    ''' </summary>
    Private mlstProjected As List(Of clsGXCashFlow)
    ''' <summary>
    ''' Cached actual list for the current fiscal year; Nothing means it is loaded on the next
    ''' switch to actual mode.
    ''' </summary>
    Private mlstActual As List(Of clsGXCashFlow)
    Private mstrMode As String                      'The display mode ("A" or "P")
    Private mobjFiscalYear As clsGXFiscalYears      'The fiscal year for the displayed statement
    ''' <summary>
    ''' False while FillGrid adds rows, so the selection-sync, edit and combo handlers ignore the
    ''' events those rows raise.
    ''' </summary>
    Private mblnIsLoadComplete As Boolean
    Private mblnIsDirty As Boolean                  'Indicates the grid has been modified
    ''' <summary>
    ''' Cached preferences, read at startup and again after Setup closes with OK.
    ''' </summary>
    Private mblnShowLastYear As Boolean
    Private mblnHideInventory As Boolean
#End Region

#Region "Form Management Functions"

    ''' <summary>
    ''' The fiscal year and mode are set before the combos, grid format and data load because
    ''' GetData reads both; any exception is handed to glbError and the method returns False.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            '' Send reference to form as this interface to base routine
            '  to be used when resizing the form.
            ' 
            AESetupBase(Me)

            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            ' Load preferences
            mblnShowLastYear = mgrGXPreferences.Settings.ShowCashFlowLastYearColumn
            mblnHideInventory = Not mgrGXPreferences.Settings.ShowCashFlowInventoryRows

            ' Preset the mode
            mobjFiscalYear = mgrGXFiscalYears.GetCurrentFiscalYear
            ' Projected mode is the starting view; GetData asks for actuals only when the mode is
            ' "A".
            mstrMode = "P"

            ' Load the combos
            Call LoadCombos()

            ' Format the form
            Call SetGUIStrings()
            ' The month columns must exist before FillGrid, because values are placed by finding a
            ' column's month.
            Call FormatGrid()

            ' Fill the grid
            mlstProjected = GetData()
            FillGrid(mlstProjected)

            ' Filling the grid is not an edit, so the form starts clean.
            mblnIsDirty = False

            AESetupResize()

        Catch ex As Exception
            Call glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    Private Sub LoadCombos()
        Call cboFiscalYears.AESetup()
    End Sub

    Private Sub SetGUIStrings()
        Text = utlMsg.GetString(192048238) 'Cash Flow
        btnApply.Text = utlMsg.GetString(306039293) 'A&pply
        btnCancel.Text = utlMsg.GetString(-227292745) 'Cancel
        btnSetup.Text = utlMsg.GetString(-1128965941) 'Setup
        btnPrint.Text = utlMsg.GetString(-1595183507) '&Print...
        btnClear.Text = utlMsg.GetString(-886978223) 'Clear...
        btnAutoFill.Text = utlMsg.GetString(-1838958614) 'Auto fill

        rdbActual.Text = utlMsg.GetString(1190867769) 'Display Actual
        rdbProjected.Text = utlMsg.GetString(128359051) 'Display Projected
    End Sub
#End Region

#Region "Grid Management Functions"
    ''' <summary>
    ''' The first argument is True only in actual mode. The result is not stored here; each caller
    ''' assigns it to the list for its mode.
    ''' </summary>
    Private Function GetData() As List(Of clsGXCashFlow)
        GetData = mgrGXCashFlow.GetCashFlow(mstrMode = "A", mobjFiscalYear.FiscalYearID)
    End Function


    ''' <summary>
    ''' Sets up three grids. The left grid has a single description column and the only vertical
    ''' scrollbar, so its scrolling drives the others. The center grid holds twelve editable month
    ''' columns. The right grid holds two read-only currency columns.
    ''' </summary>
    Private Sub FormatGrid()
        'Left grid
        With agxGridLeft
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .AllowEditing = False
            .agxExtendLastCol = True
            .agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .ScrollBars = ScrollBars.Vertical
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-1203825117), 300, True) 'Description
        End With

        'Center grid
        With agxGridCenter
            .agxInitializeGrid()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxExtendLastCol = False
            .AllowEditing = True
            .ScrollBars = ScrollBars.Horizontal
            .agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.Light
            .KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross

            ' Calculate the column width
            Dim lngWidth As Integer = CInt((.Width - 2) / 3)
            Dim lngMonth As Integer
            ' Month headers start at the beginning of the fiscal year selected in the combo.
            Dim dteMonth As Date = mgrGXFiscalYears.GetFiscalYears(cboFiscalYears.AEValue()).FiscalYearBegin
            Dim dteColumnMonth As Date

            ' Adds twelve columns in fiscal order; a year beginning in July gives headers Jul
            ' through Jun, with UserData 7, 8, …, 12, 1, …, 6.
            For lngInner As Integer = 0 To 11
                dteColumnMonth = dteMonth.AddMonths(lngInner)
                lngMonth = dteColumnMonth.Month
                With .agxAddCol(agxFlexGrid.meStyle.iCurrencyNegativeBrackets, mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthShort, CStr(lngMonth)), lngWidth, True)
                    ' Values are located by this calendar month, not by column position.
                    .UserData = lngMonth    'Save the column's month
                End With
            Next

        End With

        'Right grid
        With agxGridRight
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            .agxSetRowCount(0)
            .agxExtendLastCol = False
            .AllowEditing = False
            .ScrollBars = ScrollBars.Horizontal
            .agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(934290705), .Width, True) 'Current Year
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(1898664986), .Width, True) 'Last Year
        End With
    End Sub

    ''' <summary>
    ''' Scans the center columns for the one whose integer UserData equals the calendar month;
    ''' columns without integer UserData are skipped, and Nothing is returned when none match.
    ''' </summary>
    Private Function GetMonthColumn(ByVal intMonth As Integer) As C1.Win.C1FlexGrid.Column
        'Use month to find month column
        For Each objColumn As C1.Win.C1FlexGrid.Column In agxGridCenter.Cols
            If Not objColumn.UserData Is Nothing AndAlso TypeOf objColumn.UserData Is Integer Then
                If CInt(objColumn.UserData) = intMonth Then
                    Return objColumn
                End If
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Maps a grid row to a position in mlstCurrent by finding the row's object; IndexOf yields -1
    ''' if that object is not in the list.
    ''' </summary>
    Private Function GetListIndex(ByVal intRow As Integer) As Integer
        ' Hidden inventory rows are not in the grid, so the row's cash flow object gives the list index.
        If intRow < 1 Then Return intRow - 1
        Return mlstCurrent.IndexOf(CType(agxGridCenter.Rows(intRow).UserData, clsGXCashFlow))
    End Function

    ''' <summary>
    ''' Writes nothing when no column carries the month.
    ''' </summary>
    Private Sub SetMonthValue(ByVal intRow As Integer, ByVal intMonth As Integer, ByVal decValue As Decimal)
        'Find the column
        Dim objColumn As C1.Win.C1FlexGrid.Column = GetMonthColumn(intMonth)
        If objColumn.IsNothing = False Then
            agxGridCenter.Item(intRow, objColumn.Index) = decValue
        End If
    End Sub

    ''' <summary>
    ''' The row keeps a reference to the cash flow object, which AfterEdit, BeforeEdit and
    ''' GetListIndex read back. Month(1) to Month(12) are indexed by calendar month, and
    ''' SetMonthValue places each one under its matching column, so a July-start year puts Month(7)
    ''' in the first column.
    ''' </summary>
    Private Function AddCashFlowToCenter(ByVal objCashFlow As clsGXCashFlow) As Integer
        'Add the row
        Dim intRow As Integer = agxGridCenter.agxAddRow
        agxGridCenter.Rows(intRow).UserData = objCashFlow

        'Add the month values
        For intInner As Integer = 1 To 12
            SetMonthValue(intRow, intInner, objCashFlow.Month(intInner))
        Next

        Return intRow
    End Function

    ''' <summary>
    ''' Clears and rebuilds all three grids, adding exactly one row to each for every item shown, so
    ''' a row number means the same item in each grid.
    ''' </summary>
    Private Sub FillGrid(ByVal lst As List(Of clsGXCashFlow))
        Dim lngNewRow As Integer
        Dim dctLastYear As Dictionary(Of String, clsGXAccountBalanceCashFlow) = Nothing

        ' Set last year
        If mblnShowLastYear And (mstrMode = "A") Then
            dctLastYear = mgrGXBalances.GetAccountBalancesCashFlowLastYear(mobjFiscalYear.FiscalYearID)
        End If

        mlstCurrent = lst
        ' Stops the sync handlers from reacting while rows are added; it is set back to True at
        ' the end.
        mblnIsLoadComplete = False

        ' Redraw stays off during the rebuild and is turned back on after the loop.
        agxGridLeft.agxRedrawOff()
        agxGridCenter.agxRedrawOff()
        agxGridRight.agxRedrawOff()

        agxGridLeft.agxClearRows()
        agxGridCenter.agxClearRows()
        agxGridRight.agxClearRows()

        For Each objBalance As clsGXCashFlow In lst
            ' Section "X" rows are skipped when inventory is hidden, so grid rows and list
            ' positions can differ.
            If (objBalance.Section = "X") And mblnHideInventory Then
                'don't add the inventory row
            Else

                'Left
                With agxGridLeft
                    .Item(.agxAddRow, 0) = objBalance.Description
                End With

                'Center
                With agxGridCenter
                    'Add the center row and month values
                    Dim intRow As Integer = AddCashFlowToCenter(objBalance)
                    ' Rows of class "H" or "P" get the blank-zero currency style in every center
                    ' column.
                    If objBalance.ClassCode = "H" Or objBalance.ClassCode = "P" Then
                        For Each objColumn As C1.Win.C1FlexGrid.Column In .Cols
                            .agxSetCellStyle(intRow, objColumn.Index, agxFlexGrid.meStyle.iCurrencyBlankZero)
                        Next
                    End If
                End With

                'right
                With agxGridRight
                    lngNewRow = .agxAddRow
                    .Item(lngNewRow, 0) = objBalance.Total
                    ' The last-year cell starts at 0. In actual mode it takes the dictionary's
                    ' CashBalance when the key exists; in projected mode it takes LastYearTotal.
                    .Item(lngNewRow, 1) = 0
                    If mblnShowLastYear Then
                        If mstrMode = "A" Then
                            ' Set last year
                            If dctLastYear.ContainsKey(objBalance.GetKey()) Then
                                .Item(lngNewRow, 1) = dctLastYear.Item(objBalance.GetKey()).CashBalance
                            End If
                        Else
                            .Item(lngNewRow, 1) = If(mblnShowLastYear, objBalance.LastYearTotal(mstrMode = "A"), 0)
                        End If
                    End If
                    If objBalance.ClassCode = "H" Or objBalance.ClassCode = "P" Then
                        For Each objColumn As C1.Win.C1FlexGrid.Column In .Cols
                            .agxSetCellStyle(lngNewRow, objColumn.Index, agxFlexGrid.meStyle.iCurrencyBlankZero)
                        Next
                    End If

                End With

            End If
        Next

        With agxGridRight
            .agxRedrawOn()
        End With

        agxGridCenter.agxRedrawOn()

        agxGridLeft.agxRedrawOn()

        ' Actual mode disables Auto fill, Clear, Setup and Apply; projected mode enables them.
        If mstrMode = "A" Then
            Me.Text = utlMsg.GetString(-937466501, mobjFiscalYear.FiscalYearString) & " " & _
                                          utlMsg.GetString(192048238) 'Actual (Cash Flow)
            EnableButtons(False)
        Else
            Me.Text = utlMsg.GetString(1097701249, mobjFiscalYear.FiscalYearString) & " " & _
                                           utlMsg.GetString(192048238) 'Projected (Cash Flow)
            EnableButtons(True)

            ' In projected mode the Last Year column's visibility follows the stored preference.
            If mgrGXPreferences.Settings().ShowCashFlowLastYearColumn Then
                agxGridRight.Cols(1).Visible = True
            Else
                agxGridRight.Cols(1).Visible = False
            End If
        End If

        ' Row and selection handlers resume acting from here.
        mblnIsLoadComplete = True
    End Sub

    Private Sub EnableButtons(ByVal bEnable As Boolean)
        btnAutoFill.Enabled = bEnable
        btnClear.Enabled = bEnable
        btnSetup.Enabled = bEnable
        btnApply.Enabled = bEnable
    End Sub

    ''' <summary>
    ''' Returns True when the caller should stop: either the user cancels, or the user picks Yes and
    ''' the save fails. Answering No clears the dirty flag without reloading. When nothing is dirty
    ''' it returns False without prompting.
    ''' </summary>
    Private Function CheckSaveExit() As Boolean
        Dim FunctionReturnValue As Boolean = False
        If mblnIsDirty Then
            Select Case utlMsg.ShowSaveConfirmation()
                Case Windows.Forms.DialogResult.Yes
                    If Save() = False Then FunctionReturnValue = True
                Case Windows.Forms.DialogResult.No
                    mblnIsDirty = False
                Case Else
                    FunctionReturnValue = True
            End Select
        End If
        Return FunctionReturnValue
    End Function

    ''' <summary>
    ''' Any open cell editor is committed first, so a value still being typed reaches AfterEdit and
    ''' the list. The projected list is then saved for the current fiscal year. On failure the error
    ''' is shown and the dirty flag stays set.
    ''' </summary>
    Private Function Save() As Boolean
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        If Not agxGridLeft.Editor Is Nothing Then agxGridLeft.FinishEditing()
        If Not agxGridCenter.Editor Is Nothing Then agxGridCenter.FinishEditing()
        If Not agxGridRight.Editor Is Nothing Then agxGridRight.FinishEditing()

        If Not mgrGXCashFlow.InsertUpdateProjection(mobjFiscalYear, mlstProjected) Then
            glbError.ShowError()
            Return False
        End If

        mblnIsDirty = False
        Return True
    End Function


    ''' <summary>
    ''' Copies the left grid's vertical position to the other two grids and keeps their horizontal
    ''' positions; Update is called first so the position read is current.
    ''' </summary>
    Private Sub agxGridLeft_AfterScroll(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles agxGridLeft.AfterScroll

        Dim agxGrid As agxFlexGrid
        Dim intScrollPos As Integer

        agxGrid = CType(sender, agxFlexGrid)

        agxGrid.Update()
        intScrollPos = agxGrid.ScrollPosition.Y
        agxGridCenter.ScrollPosition = New System.Drawing.Point(agxGridCenter.ScrollPosition.X, intScrollPos)
        agxGridCenter.Update()
        agxGridRight.ScrollPosition = New System.Drawing.Point(agxGridRight.ScrollPosition.X, intScrollPos)
        agxGridRight.Update()
    End Sub

    ''' <summary>
    ''' Clamps the row to the last row, then, once loading is finished, moves the center and right
    ''' grids to the same row.
    ''' </summary>
    Private Sub agxGridLeft_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles agxGridLeft.AfterSelChange
        Dim agxGrid As agxFlexGrid

        agxGrid = CType(sender, agxFlexGrid)

        ' Correct current row if too large
        If agxGrid.Row > agxGridLeft.agxRowCount() Then
            agxGrid.Row = agxGridLeft.agxLastRow()
        End If

        If mblnIsLoadComplete Then
            agxGridCenter.Row = agxGrid.Row
            agxGridRight.Row = agxGrid.Row

        End If
    End Sub

    ''' <summary>
    ''' Mirrors the center grid's row onto the left and right grids after clamping it.
    ''' </summary>
    Private Sub agxGridCenter_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles agxGridCenter.AfterSelChange
        Dim agxGrid As agxFlexGrid

        agxGrid = CType(sender, agxFlexGrid)

        ' Correct current row if too large
        If agxGrid.Row > agxGridCenter.agxRowCount() Then
            agxGrid.Row = agxGridCenter.agxLastRow()
        End If

        'Update the other grids
        If mblnIsLoadComplete = True Then
            agxGridLeft.Row = agxGrid.Row
            agxGridRight.Row = agxGrid.Row
        End If
        
    End Sub

    ''' <summary>
    ''' Mirrors the right grid's row onto the center and left grids after clamping it.
    ''' </summary>
    Private Sub agxGridRight_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles agxGridRight.AfterSelChange
        Dim agxGrid As agxFlexGrid

        agxGrid = CType(sender, agxFlexGrid)

        ' Correct current row if too large
        If agxGrid.Row > agxGridRight.agxRowCount() Then
            agxGrid.Row = agxGridRight.agxLastRow()
        End If

        'Update the other grids
        If mblnIsLoadComplete = True Then
            agxGridCenter.Row = agxGrid.Row
            agxGridLeft.Row = agxGrid.Row
        End If
    End Sub

    ''' <summary>
    ''' Once loaded, this cancels the edit in actual mode, when the list is empty, on rows without a
    ''' cash flow object, and on rows whose class is not "D" or "S".
    ''' </summary>
    Private Sub agxGridCenter_BeforeEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles agxGridCenter.BeforeEdit

        If mblnIsLoadComplete Then
            'Reject edits if can't edit at all
            If mstrMode = "A" Or (mlstCurrent.Count = 0) Then
                e.Cancel = True
                Exit Sub
            End If

            ' If we have a row
            If Not agxGridCenter.Rows(e.Row).UserData Is Nothing Then
                Select Case CType(agxGridCenter.Rows(e.Row).UserData, clsGXCashFlow).ClassCode

                    Case "D", "S"
                    ' These are ok, do nothing
                    Case Else
                        e.Cancel = True
                        Exit Sub
                End Select
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each column's UserData gives the calendar month. The edited value is written into the row's
    ''' object only if it differs, and that sets the dirty flag. Totals are then recalculated on the
    ''' projected list at that object's position, and the grid is refilled.
    ''' </summary>
    Private Sub agxGridCenter_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles agxGridCenter.AfterEdit
        'Copy cell to value
        If Not agxGridCenter.Rows(e.Row).UserData Is Nothing Then
            Dim objCashFlow As clsGXCashFlow = CType(agxGridCenter.Rows(e.Row).UserData, clsGXCashFlow)
            Dim intMonth As Integer = CInt(agxGridCenter.Cols(e.Col).UserData)
            Dim decValue As Decimal = CDec(agxGridCenter.GetData(e.Row, e.Col))

            'If the value is changed
            If objCashFlow.Month(intMonth) <> decValue Then
                mblnIsDirty = True
                objCashFlow.Month(intMonth) = decValue
                ' Recalculates the totals after the change. The list index passed is the position
                ' of the row's cash flow object in the list.
                mgrGXCashFlow.CalculateTotals(mlstProjected, mlstProjected.IndexOf(objCashFlow))

                'Refill the grid
                Dim lngRow As Integer = e.Row
                ' FillGrid rebuilds every row, so the edited row number is kept and selected again
                ' in all three grids.
                FillGrid(mlstProjected)

                agxGridCenter.Row = lngRow
                agxGridLeft.Row = lngRow
                agxGridRight.Row = lngRow
            End If
        End If

    End Sub

    ''' <summary>
    ''' Marks the form dirty on keys in the listed ranges as they are typed, before AfterEdit
    ''' compares the committed value.
    ''' </summary>
    Private Sub agxGridCenter_KeyDownEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs) Handles agxGridCenter.KeyDownEdit

        If (e.KeyValue >= Keys.D0 AndAlso e.KeyValue <= Keys.Decimal) OrElse _
          (e.KeyValue = Keys.OemMinus OrElse e.KeyValue = Keys.OemPeriod OrElse e.KeyValue = Keys.Oemplus) OrElse _
          (e.KeyValue >= Keys.NumPad0 AndAlso e.KeyValue <= Keys.NumPad9) Then
            mblnIsDirty = True
        End If
    End Sub

    ''' <summary>
    ''' In projected mode, entering a cell opens the editor right away on "D" or "S" rows, and on
    ''' column 0 of section "B" rows.
    ''' </summary>
    Private Sub agxGridCenter_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles agxGridCenter.AfterRowColChange
        If mblnIsLoadComplete And mstrMode = "P" AndAlso agxGridCenter.Row > 0 And agxGridCenter.Col >= 0 Then
            ' Reads the cash flow object kept on the grid row. Row 0 is the header and is
            ' excluded by the check above.
            Dim objCashFlow As clsGXCashFlow = CType(agxGridCenter.Rows(agxGridCenter.Row).UserData, clsGXCashFlow)
            Select Case objCashFlow.ClassCode
                Case "D", "S"
                    agxGridCenter.StartEditing()
                Case Else
                    If objCashFlow.Section = "B" And agxGridCenter.Col = 0 Then
                        'Balance Row
                        agxGridCenter.StartEditing()
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Acts only when leaving actual mode; a cached projected list is shown without reloading.
    ''' </summary>
    Private Sub rdbProjected_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbProjected.CheckedChanged
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        If mstrMode = "A" Then
            mstrMode = "P"
            If mlstProjected Is Nothing Then
                mlstProjected = GetData()
            End If
            FillGrid(mlstProjected)
        End If
    End Sub

    ''' <summary>
    ''' Commits any open edit, then loads the actual list on first use. If no actual data exists, a
    ''' message is shown, the cache stays empty and the mode reverts to "P" without refilling.
    ''' </summary>
    Private Sub rdbActual_CheckChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdbActual.CheckedChanged
        Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        If mstrMode = "P" Then
            mstrMode = "A"
            agxGridCenter.FinishEditing()
            If mlstActual Is Nothing Then
                mlstActual = GetData()
                If mlstActual.Count = 0 Then
                    utlMsg.ShowErrorMessage(1299815157) 'No Actual Data To View
                    mlstActual = Nothing
                    mstrMode = "P"
                    Exit Sub
                End If
            End If

            FillGrid(mlstActual)
        End If
    End Sub

    ''' <summary>
    ''' Ignored until the first load completes, and abandoned if the save prompt is cancelled or
    ''' saving fails. Only the current mode's list is reloaded for the new year; the other list is
    ''' dropped so it reloads on the next switch.
    ''' </summary>
    Private Sub cboFiscalYears_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFiscalYears.AEModified
        If mblnIsLoadComplete = False Then
            Exit Sub
        End If

        If CheckSaveExit() Then Exit Sub

        Dim strYear As String = cboFiscalYears.AEValue()
        If strYear <> mobjFiscalYear.FiscalYearID Then
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            mobjFiscalYear = mgrGXFiscalYears.GetFiscalYears(strYear)
            If mstrMode = "P" Then
                mlstProjected = GetData()
                mlstActual = Nothing
                FillGrid(mlstProjected)
            Else
                mlstProjected = Nothing
                mlstActual = GetData()
                FillGrid(mlstActual)
            End If
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Passes the displayed list, the list position of the selected row, the calendar month of the
    ''' selected column and the fiscal start date. On OK the dialog's list becomes the projected
    ''' list and is redisplayed as unsaved.
    ''' </summary>
    Private Sub btnAutoFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoFill.Click
        Dim frm As New frmCashFlowFill

        frm.mlst = mlstCurrent
        frm.mobjYear = mobjFiscalYear
        ' The selected grid row's cash flow object gives the list index. The selected column's
        ' UserData gives the calendar month.
        frm.mintRow = GetListIndex(agxGridCenter.RowSel)
        frm.mintMonth = CInt(agxGridCenter.Cols(agxGridCenter.ColSel).UserData)
        frm.mdteStartMonth = mobjFiscalYear.FiscalYearBegin

        If frm.ShowDialog() = DialogResult.OK Then
            mblnIsDirty = True
            mlstProjected = frm.mlst
            FillGrid(mlstProjected)
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as Auto fill without the year and start month; on OK the returned list
    ''' becomes the projected list and is marked unsaved.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim frm As New frmCashFlowClear

        frm.mlst = mlstCurrent
        frm.mintRow = GetListIndex(agxGridCenter.RowSel)
        frm.mintMonth = CInt(agxGridCenter.Cols(agxGridCenter.ColSel).UserData)

        If frm.ShowDialog() = DialogResult.OK Then
            mblnIsDirty = True
            mlstProjected = frm.mlst
            FillGrid(mlstProjected)
        End If
    End Sub

    ''' <summary>
    ''' Offers to save before Setup opens. On OK it reloads the current mode's list, drops the other
    ''' list and re-reads both preferences, because FillGrid reads them.
    ''' </summary>
    Private Sub btnSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetup.Click
        Dim frm As New frmCashFlowSetup

        If CheckSaveExit() Then Exit Sub

        If frm.ShowDialog() = DialogResult.OK Then
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            Dim lstNew As List(Of clsGXCashFlow) = GetData()

            If mstrMode = "P" Then
                mlstProjected = lstNew
                mlstActual = Nothing
            Else

                mlstActual = lstNew
                mlstProjected = Nothing
            End If

            ' Set last year
            mblnShowLastYear = mgrGXPreferences.Settings.ShowCashFlowLastYearColumn
            mblnHideInventory = Not mgrGXPreferences.Settings.ShowCashFlowInventoryRows

            FillGrid(lstNew)
        End If
    End Sub

    ''' <summary>
    ''' The result is ignored here; Save reports its own failure and leaves the dirty flag set.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Call Save()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Cancel keeps the form open. Yes saves and keeps the form open if saving fails. No closes and
    ''' discards the changes.
    ''' </summary>
    Private Sub CashFlowSelect_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If mblnIsDirty Then
            Me.BringToFront()
            Select Case utlMsg.ShowSaveConfirmation()
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Windows.Forms.DialogResult.Yes
                    If Not Save() Then e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The report receives the current mode and the list currently displayed.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Dim objForm As New frmCashFlowReportDlg()

        objForm.FiscalYear = mobjFiscalYear
        objForm.Mode = mstrMode
        objForm.CashFlowList = mlstCurrent
        objForm.ShowDialog()
    End Sub
#End Region

End Class
