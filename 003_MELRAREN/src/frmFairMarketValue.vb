' Shows and edits monthly fair market values for general asset accounts and, when the preferences
' allow it, for capital assets, each on its own tab and grid, for the year chosen in a combo. Each
' grid has a block of fixed columns followed by twelve repeated per-month column blocks, whose
' positions come from CalcGridColumn. Hidden columns in each block hold the record object loaded
' for that month, or Nothing when no record exists. Cell edits mark the form dirty and create
' record objects for empty months. On Save, the selected grid is scanned for new or changed
' records; in quarterly or annual view these are also copied into the earlier months of the
' quarter or year, then passed to the manager and the grid is rebuilt. Changing year, view or tab,
' or closing the form, first offers to save unsaved edits.
Imports GARDENIA
Imports MivaDex.Framework
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Command
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls

''' <summary>
''' Form state is the two asset dictionaries loaded once at start-up plus two flags: mblnDirty
''' tracks unsaved grid edits, and mblnYERestrict switches the form to read-only.
''' </summary>
Friend Class frmFairMarketValue
    Implements IAEForm

#Region "grid enums"
    ''' <summary>
    ''' Column indices of the general grid. 0 to 3 are the fixed columns. 4 to 7 are the first
    ''' month's block, which is repeated for each later month at an offset computed by
    ''' CalcAccountFMVColumn.
    ''' </summary>
    Private Enum menmColsGen
        AccountID       'Hidden in Grid
        Description
        QuantityLabel
        objAccount      'Hidden in Grid, Type clsGXAccount
        FairMarketQuantity
        UnitValue
        FairMarketValue
        objAccountFMV   'Hidden in Grid, Type clsGXAccountFairMarketValue
    End Enum

    ''' <summary>
    ''' Column indices of the capital grid. 0 to 5 are fixed, and 6 to 7 are the first month's
    ''' block, which is repeated per month by CalcCapitalAssetFMVColumn.
    ''' </summary>
    Private Enum menmColsCap
        CapitalAssetID      'Hidden in Grid
        ClassNo
        Description
        PurchaseDate
        OriginalCost
        BusinessAdjCost
        MarketValue
        objCapitalAssetFMV     'Hidden in Grid, type clsGXCapitalAssetFairMarketValue
    End Enum

    ''' <summary>
    ''' The Min/Max pairs bound the per-month block in each enum. The general block is 4 columns
    ''' wide (4..7) and the capital block is 2 wide (6..7). CalcGridColumn uses these widths as the
    ''' month stride.
    ''' </summary>
    Private Const mcintColsGenRepeaterMin As Integer = 4
    Private Const mcintColsGenRepeaterMax As Integer = 7
    Private Const mcintColsCapRepeaterMin As Integer = 6
    Private Const mcintColsCapRepeaterMax As Integer = 7
#End Region

#Region "private data members"
    ''' <summary>
    ''' Account and capital-asset objects are keyed by their ID. FillGridGen and FillGridCap look up
    ''' rows by the ID stored in grid column 0, and compare these key sets against the grid's IDs.
    ''' </summary>
    Private mdicGenAssets As Dictionary(Of String, clsGXAccounts)
    Private mdicCapAssets As Dictionary(Of String, clsGXCapitalAssets)
    ''' <summary>
    ''' Set by any cell edit. It is cleared only after a successful Save or after a year, view or
    ''' tab change rebuilds the grid.
    ''' </summary>
    Private mblnDirty As Boolean
    ''' <summary>
    ''' True only in Accountant application mode. It makes the quantity and value columns read-only,
    ''' blocks StartEditing and skips the new-year check.
    ''' </summary>
    Private mblnYERestrict As Boolean = False
#End Region

#Region "form initialize"

    Public Function InitializeForm() As Boolean _
    Implements IAEForm.InitializeForm

        Try
            ' The order of the following calls matters. EnableYearEnd must run before CheckNewYear
            ' and before the grids are formatted, because both read mblnYERestrict. Combo handlers
            ' stay detached while the combos load and take their defaults, so AEModified cannot
            ' refill grids that are not yet formatted.
            AESetupBase(Me)
            AEFormSetResizeGridTitle(2)

            EnableYearEnd()
            CheckNewYear()

            GetData()
            SetGUIStrings()
            SetControls()

            RemoveComboEventHandlers()
            LoadCombos()
            SetDefaults()
            AddComboEventHandlers()

            Call FormatGridGen()
            Call FormatGridCap()

            ' Only the general grid is filled here; the capital grid is formatted but gets its
            ' rows when its tab is selected.
            Call FillGridGen()

            AESetupResize()

        Catch ex As Exception
            ' Any failure during setup is recorded through glbError, and False is returned so the
            ' form is not used.
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub GetData()
        mdicGenAssets = mgrGXFairMarketValues.GetFMVAccounts
        mdicCapAssets = mgrGXFairMarketValues.GetFMVCapitalAssets
    End Sub

    Private Sub CheckNewYear()
        ' Skipped under the year-end restriction, where the form only displays data.
        If Not mblnYERestrict Then mgrGXFairMarketValues.InitializeNewYearCheck()
    End Sub

    Private Sub SetGUIStrings()
        Text = utlMsg.GetString(1467652416, "", "", "")
        lblGeneralAssets.Text = utlMsg.GetString(341304607, "", "", "")
        lblCapitalAssets.Text = utlMsg.GetString(764909595, "", "", "")
        tbpGeneralAssets.Text = utlMsg.GetString(-975965261, "", "", "")
        tbpCapitalAssets.Text = utlMsg.GetString(358465967, "", "", "")
        lblYear.agxText = utlMsg.GetString(-2047551063, "", "", "")
        btnSave.Text = utlMsg.GetString(-952164610, "", "", "")
        btnClose.Text = utlMsg.GetString(-78056245, "", "", "")
        cmdExcel.Text = utlMsg.GetString(-1140455027, "", "", "")
        cmdPrint.Text = utlMsg.GetString(-1261400213, "", "", "")
        lblView.Text = utlMsg.GetString(1279481867, "", "", "")
    End Sub

    Private Sub SetControls()
        tlbGeneralAssets.Border.LeftEdge = True
        tlbGeneralAssets.Border.RightEdge = True
        tlbCapitalAssets.Border.LeftEdge = True
        tlbCapitalAssets.Border.RightEdge = True
    End Sub

#End Region

#Region "grid column calcs"

    ''' <summary>
    ''' Maps a general-grid column to its position in a given month's block.
    ''' </summary>
    Private Function CalcAccountFMVColumn(ByVal intMonth As Integer, ByVal enmCol As menmColsGen) As Integer
        Return CalcGridColumn(mcintColsGenRepeaterMin, mcintColsGenRepeaterMax, intMonth, enmCol)
    End Function

    ''' <summary>
    ''' Maps a capital-grid column to its position in a given month's block.
    ''' </summary>
    Private Function CalcCapitalAssetFMVColumn(ByVal intMonth As Integer, ByVal enmCol As menmColsCap) As Integer
        Return CalcGridColumn(mcintColsCapRepeaterMin, mcintColsCapRepeaterMax, intMonth, enmCol)
    End Function

    Private Function CalcGridColumn(ByVal intRepeaterMinCol As Integer, _
                                    ByVal intRepeaterMaxCol As Integer, _
                                    ByVal intMonth As Integer, _
                                    ByVal intCol As Integer) As Integer
        ' Columns outside the repeated block are returned unchanged for any month. Inside it the
        ' month's offset is added. For example, general UnitValue (5) in month 3 gives
        ' (3-1)*(7-4+1)+5 = 13, and capital MarketValue (6) in month 12 gives 11*2+6 = 28.
        If intCol < intRepeaterMinCol Or intCol > intRepeaterMaxCol Then Return intCol
        Return (intMonth - 1) * (intRepeaterMaxCol - intRepeaterMinCol + 1) + intCol
    End Function

#End Region

#Region "form setup"
    ''' <summary>
    ''' Called while the combos are loaded and given defaults, so those programmatic changes do not
    ''' trigger reformatting or refilling.
    ''' </summary>
    Private Sub RemoveComboEventHandlers()
        RemoveHandler cboYear.AEModified, AddressOf cboYear_AEModified
        RemoveHandler cboView.AEModified, AddressOf cboView_AEModified
    End Sub

    Private Sub AddComboEventHandlers()
        AddHandler cboYear.AEModified, AddressOf cboYear_AEModified
        AddHandler cboView.AEModified, AddressOf cboView_AEModified
    End Sub

    Private Sub LoadCombos()
        ' The year list is the distinct calendar years of the fiscal years, so cboYear.AEValue is
        ' a plain year number. That number is later written into each record's Year.
        cboYear.AESetup(mgrGXFiscalYears.GetDistinctCalendarYearsAsListItems)
        cboView.AESetup(mgrGXStatic.StIList(mgrGXStatic.genmIStatic.FairMarketValueView))
    End Sub

    ''' <summary>
    ''' Any exception while reading the saved view preference falls back to the monthly view.
    ''' </summary>
    Private Sub SetDefaults()
        Try
            With mgrGXPreferences.Settings
                cboView.AEValue = .FairMarketValueView
            End With
        Catch ex As Exception
            'set default value if exception is thrown
            cboView.AEValue = CInt(mgrGXStatic.genmFairMarketValueView.Monthly)
        End Try

        ' The year defaults to the calendar year in which the current fiscal year ends.
        cboYear.AEValue = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear.FiscalYearEnd.Year

        ' Removing the page rather than hiding it is what GetChangedCapitalAssetFairMarketValues
        ' checks for before reading the capital grid.
        If mgrGXPreferences.Settings.ShowCapitalAssets = False Then
            tabMain.TabPages.Remove(tbpCapitalAssets)
        End If

    End Sub
#End Region

#Region "set grid style"

    ''' <summary>
    ''' Rebuilds every column of the general grid. The headers embed the year text and view-specific
    ''' month or quarter labels, and column visibility depends on the view, so this must run again
    ''' whenever the year or view changes and before FillGridGen.
    ''' </summary>
    Private Sub FormatGridGen()
        'disable grid fire
        RemoveHandler cflxGen.agxCellChanged, AddressOf cflxGen_agxCellChanged
        Dim strCaption As String

        With cflxGen
            .agxRedrawOff()
            .agxInitializeGrid()
            ' Row 0 carries the month label and row 1 the column caption. Adjacent row-0 cells
            ' with the same text can then merge into one label across a month's columns.
            .agxSetFixedRows(2)
            'set account and description merge
            .AllowMerging = AllowMergingEnum.Custom
            .AllowMergingFixed = AllowMergingEnum.Spill
            .Rows(0).AllowMerging = True
            .AllowFreezing = AllowFreezingEnum.Columns

            'fixed column 0
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            'AccountID is hidden but exists as child item in cell collection
            With .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-1100528394, "", "", ""), 255, True)
                .AllowMerging = True
                ' Copying the caption into row 1 gives both header rows the same text, so the
                ' column's merging can join them vertically into one header cell.
                .Item(1) = .Caption
            End With
            With .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-757572795, "", "", ""), 60, True)
                .AllowMerging = True
                .Item(1) = .Caption
            End With
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            ' Freezing the four fixed columns keeps Description and QuantityLabel in view while
            ' the twelve month blocks scroll.
            .Cols.Frozen = 4


            'columns 4 - 15
            For i As Integer = 1 To 12
                ' Each pass appends one month block in enum order: quantity, unit value, total,
                ' and a narrow hidden column. With four fixed columns, month m's quantity lands at
                ' (m-1)*4+4, matching CalcAccountFMVColumn.
                strCaption = utlMsg.GetString(-1317337416, "", "", "")
                'quantity
                With .agxAddCol(GetGridColumnStyle(True, i, 4), strCaption, 60, True)
                    .Item(0) = SetColumnHeader(i, False) & " (" & cboYear.Text & ")"
                    .Item(1) = strCaption
                    ' UserData holds the month number. The cell-changed handler uses it both to
                    ' spot month columns, because fixed columns have none, and to find the other
                    ' columns of the same block.
                    .UserData = i
                    .Visible = SetColumnVisible(i)
                End With
                'unit value
                strCaption = utlMsg.GetString(-1470057520, "", "", "")
                With .agxAddCol(GetGridColumnStyle(True, i, 5), strCaption, 60, True)
                    .Item(0) = SetColumnHeader(i, False) & " (" & cboYear.Text & ")"
                    .Item(1) = strCaption
                    .UserData = i
                    .Visible = SetColumnVisible(i)
                End With
                'total value
                strCaption = utlMsg.GetString(-846256620, "", "", "")
                With .agxAddCol(GetGridColumnStyle(True, i, 6), strCaption, 60, True)
                    .Item(0) = SetColumnHeader(i, False) & " (" & cboYear.Text & ")"
                    .Item(1) = strCaption
                    .UserData = i
                    .Visible = SetColumnVisible(i)
                End With
                ' This hidden column is the objAccountFMV slot, where SetGridRowGen stores the
                ' month's record object or Nothing.
                .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False).UserData = i
            Next

            .AutoSizeRow(1)

            .agxRedrawOn()
        End With

        'enable grid fire
        AddHandler cflxGen.agxCellChanged, AddressOf cflxGen_agxCellChanged
    End Sub

    ''' <summary>
    ''' Returns the header label for a month under the current view. Annual gives one label for
    ''' every month. Quarterly picks the quarter by (month-1)\3+1, so month 6 gives 5\3+1 = 2.
    ''' Monthly gives the long or short month name. Any other view value gives an empty string.
    ''' </summary>
    Private Function SetColumnHeader(ByVal intMonth As Integer, ByVal blnShort As Boolean) As String
        Dim strOut As String = String.Empty
        Dim enmView As mgrGXStatic.genmFairMarketValueView = CType(cboView.AEValue, mgrGXStatic.genmFairMarketValueView)

        Select Case enmView
            Case mgrGXStatic.genmFairMarketValueView.Annually
                Return utlMsg.GetString(-502852892, "", "", "")
            Case mgrGXStatic.genmFairMarketValueView.Quarterly
                Select Case (intMonth - 1) \ 3 + 1
                    Case 1
                        Return utlMsg.GetString(1205523896, "", "", "")
                    Case 2
                        Return utlMsg.GetString(1205523899, "", "", "")
                    Case 3
                        Return utlMsg.GetString(1205523898, "", "", "")
                    Case 4
                        Return utlMsg.GetString(1205523893, "", "", "")
                End Select
            Case mgrGXStatic.genmFairMarketValueView.Monthly
                If blnShort Then
                    Return mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthShort, CStr(intMonth))
                Else
                    Return mgrGXStatic.StText(mgrGXStatic.genmSStatic.Month, CStr(intMonth))
                End If

        End Select

        Return strOut

    End Function

    ''' <summary>
    ''' Decides which month blocks are shown: only month 12 in annual view, months 3, 6, 9 and 12 in
    ''' quarterly view, and every month in monthly view. Values entered in a shown month are copied
    ''' to the hidden earlier months of its period on save.
    ''' </summary>
    Private Function SetColumnVisible(ByVal intMonth As Integer) As Boolean

        Dim blnIsMonth As Boolean = False
        Dim blnIsQuart As Boolean = False
        Dim blnIsAnnual As Boolean = False
        Dim blnOut As Boolean = False
        Dim enmView As mgrGXStatic.genmFairMarketValueView = CType(cboView.AEValue, mgrGXStatic.genmFairMarketValueView)

        Select Case enmView
            Case mgrGXStatic.genmFairMarketValueView.Monthly
                blnIsMonth = True
            Case mgrGXStatic.genmFairMarketValueView.Quarterly
                blnIsQuart = True
            Case mgrGXStatic.genmFairMarketValueView.Annually
                blnIsAnnual = True
        End Select

        Select Case True
            Case blnIsAnnual AndAlso (intMonth = 12)
                blnOut = True
            Case blnIsQuart AndAlso ((intMonth = 3) Or (intMonth = 6) Or (intMonth = 9) Or (intMonth = 12))
                blnOut = True
            Case blnIsMonth = True
                blnOut = True
            Case Else
                blnOut = False
        End Select

        Return blnOut

    End Function

    ''' <summary>
    ''' Picks a cell style for a month column. Even months get the Alt variant, so adjacent month
    ''' blocks alternate in appearance. Under the year-end restriction the style is read-only. For
    ''' the general grid, intColumn is the enum column (4 quantity, 5 unit value, 6 total). Any
    ''' other value keeps the default currency style.
    ''' </summary>
    Private Function GetGridColumnStyle(ByVal blnIsGeneral As Boolean, ByVal intMonth As Integer, ByVal intColumn As Integer) As agxFlexGrid.meStyle
        Dim enmStyle As agxFlexGrid.meStyle = agxFlexGrid.meStyle.iCurrency
        Dim blnIsMonthEven As Boolean

        blnIsMonthEven = (intMonth Mod 2 = 0)

        If blnIsGeneral Then

            Select Case intColumn

                'quantity
                Case 4
                    If mblnYERestrict Then
                        If blnIsMonthEven Then
                            enmStyle = agxFlexGrid.meStyle.iQuantityReadOnlyAlt
                        Else
                            enmStyle = agxFlexGrid.meStyle.iQuantityReadOnly
                        End If
                    Else
                        If blnIsMonthEven Then
                            enmStyle = agxFlexGrid.meStyle.iQuantityAlt
                        Else
                            enmStyle = agxFlexGrid.meStyle.iQuantity
                        End If
                    End If
                    'unit valaue
                Case 5
                    If mblnYERestrict Then
                        If blnIsMonthEven Then
                            enmStyle = agxFlexGrid.meStyle.iCurrencyReadOnlyAlt
                        Else
                            enmStyle = agxFlexGrid.meStyle.iCurrencyReadOnly
                        End If
                    Else
                        If blnIsMonthEven Then
                            enmStyle = agxFlexGrid.meStyle.iCurrencyAlt
                        Else
                            enmStyle = agxFlexGrid.meStyle.iCurrency
                        End If
                    End If
                ' The total is always read-only because the cell-changed handler computes it as
                ' quantity times unit value.
                Case 6
                    If blnIsMonthEven Then
                        enmStyle = agxFlexGrid.meStyle.iCurrencyReadOnlyAlt
                    Else
                        enmStyle = agxFlexGrid.meStyle.iCurrencyReadOnly
                    End If
            End Select

            Return enmStyle
        End If

        ' Capital-grid columns, which call this with intColumn 0, get a currency style that is
        ' editable unless the year-end restriction applies.
        If mblnYERestrict Then
            If blnIsMonthEven Then
                enmStyle = agxFlexGrid.meStyle.iCurrencyReadOnlyAlt
            Else
                enmStyle = agxFlexGrid.meStyle.iCurrencyReadOnly
            End If
        Else
            If blnIsMonthEven Then
                enmStyle = agxFlexGrid.meStyle.iCurrencyAlt
            Else
                enmStyle = agxFlexGrid.meStyle.iCurrency
            End If
        End If

        Return enmStyle

    End Function

    ''' <summary>
    ''' Rebuilds the capital grid's columns. Six fixed columns, the first three frozen, are followed
    ''' by twelve two-column month blocks. Month m's value column is at (m-1)*2+6, matching
    ''' CalcCapitalAssetFMVColumn, so month 12 ends at column 29.
    ''' </summary>
    Private Sub FormatGridCap()
        'disable grid fire
        RemoveHandler cflxCap.agxCellChanged, AddressOf cflxCap_agxCellChanged

        With cflxCap
            .agxRedrawOff()
            .agxInitializeGrid()
            .AllowFreezing = AllowFreezingEnum.Columns
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iNumericReadOnly, utlMsg.GetString(1818021685, "", "", ""), 60, True)   'Class No
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(1236424797, "", "", ""), 200, True)  'Description
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, utlMsg.GetString(2086186480, "", "", ""), 70, True)     'Purchase Date
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(-1767843548, "", "", ""), 80, True)   'Original Cost
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(1728720423, "", "", ""), 80, True)    'Business Adj Cost
            .Cols.Frozen = 3
            For i As Integer = 1 To 12
                ' The header combines the caption with the short month or quarter label and the
                ' selected year, so a year change needs this method to run again.
                With .agxAddCol(GetGridColumnStyle(False, i, 0), _
                                utlMsg.GetString(-1676441986, "", "", "") & vbNewLine & "(" & SetColumnHeader(i, True) & " " & cboYear.Text & ")", 85, True)
                    .UserData = i
                    .Visible = SetColumnVisible(i)
                End With
                ' The hidden second column of each block is the objCapitalAssetFMV slot. It also
                ' carries the month in UserData.
                .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False).UserData = i
            Next
            .AutoSizeRow(0)

            .agxRedrawOn()
        End With

        'enable grid fire
        AddHandler cflxCap.agxCellChanged, AddressOf cflxCap_agxCellChanged
    End Sub

#End Region

#Region "fill grid"

#Region "general"

    ''' <summary>
    ''' Used as the per-item callback when FillGridGen merges the year's stored values. The result
    ''' is grouped by account ID, with months in order.
    ''' </summary>
    Private Sub MergeAccountFairMarketValues( _
        ByVal dicDest As IDictionary(Of String, SortedList(Of Integer, clsGXAccountFairMarketValues)), _
        ByVal obj As clsGXAccountFairMarketValues)
        'Merge an account fair market value into a list with key of accountID
        'the SortedList and indexed by Month
        If Not dicDest.ContainsKey(obj.AccountID) Then
            dicDest.Add(obj.AccountID, New SortedList(Of Integer, clsGXAccountFairMarketValues))
        End If
        ' Assigning through the indexer means a later record for the same account and month
        ' replaces an earlier one instead of raising an error.
        dicDest(obj.AccountID)(obj.Month) = obj
    End Sub

    ''' <summary>
    ''' Writes one account row. Each month gets either the stored quantity, unit value, computed
    ''' total and record object, or zeros and Nothing. A Nothing object tells the cell-changed
    ''' handler to create a new record for that month.
    ''' </summary>
    Private Sub SetGridRowGen(ByVal intRow As Integer, _
            ByVal objAccount As clsGXAccounts, _
            ByVal dic As Dictionary(Of String, SortedList(Of Integer, clsGXAccountFairMarketValues)))
        Dim dec As Decimal

        With cflxGen

            .Item(intRow, menmColsGen.AccountID) = objAccount.AccountID
            .Item(intRow, menmColsGen.Description) = objAccount.AccountString
            .Item(intRow, menmColsGen.QuantityLabel) = objAccount.QuantityLabel
            ' The account object is kept in the hidden column 3 alongside its display text.
            .Item(intRow, menmColsGen.objAccount) = objAccount

            For i As Integer = 1 To 12
                If dic.ContainsKey(objAccount.AccountID) AndAlso dic(objAccount.AccountID).ContainsKey(i) Then
                    .Item(intRow, CalcAccountFMVColumn(i, menmColsGen.FairMarketQuantity)) = dic(objAccount.AccountID)(i).Quantity
                    .Item(intRow, CalcAccountFMVColumn(i, menmColsGen.UnitValue)) = dic(objAccount.AccountID)(i).UnitValue
                    ' The total is derived rather than stored. For example, a quantity of 10 at a
                    ' unit value of 2.50 shows 25.00.
                    dec = dic(objAccount.AccountID)(i).UnitValue * dic(objAccount.AccountID)(i).Quantity
                    .Item(intRow, CalcAccountFMVColumn(i, menmColsGen.FairMarketValue)) = dec
                    .Item(intRow, CalcAccountFMVColumn(i, menmColsGen.objAccountFMV)) = dic(objAccount.AccountID)(i)
                Else
                    .Item(intRow, CalcAccountFMVColumn(i, menmColsGen.FairMarketQuantity)) = Decimal.Zero
                    .Item(intRow, CalcAccountFMVColumn(i, menmColsGen.UnitValue)) = Decimal.Zero
                    .Item(intRow, CalcAccountFMVColumn(i, menmColsGen.FairMarketValue)) = Decimal.Zero
                    .Item(intRow, CalcAccountFMVColumn(i, menmColsGen.objAccountFMV)) = Nothing
                End If
            Next

        End With

    End Sub

    ''' <summary>
    ''' Loads the selected year's account values and writes them into the grid, which FormatGridGen
    ''' must already have laid out. Cell-changed events are detached throughout, so filling never
    ''' marks the form dirty.
    ''' </summary>
    Private Sub FillGridGen()
        'get list of existing value
        Dim dicAccountFMV As New Dictionary(Of String, SortedList(Of Integer, clsGXAccountFairMarketValues))

        'merge current value
        dicAccountFMV.Merge(mgrGXFairMarketValues.GetAccountFairMarketValuesListByYear(cboYear.AEValue), _
            AddressOf MergeAccountFairMarketValues)

        'Remove handler to avoid grid filling event handler
        RemoveHandler cflxGen.agxCellChanged, AddressOf cflxGen_agxCellChanged

        With cflxGen
            .agxRedrawOff()

            'This code is not necessary if sorting is turned off
            'If we want to keep current sorting, we could retain a grid of sorted keys and just
            'update the data in the terms of columns on the grid
            If mdicGenAssets.Keys.ToHashSet.SetEquals(.ToList(Of String)(0)) Then

                'update existing grid data
                For intRow As Integer = .agxFirstRow To .agxLastRow
                    ' When the grid already holds exactly the same account IDs, rows are rewritten
                    ' in place, keeping the user's current row order.
                    SetGridRowGen(intRow, mdicGenAssets(.Item(intRow, menmColsGen.AccountID)), dicAccountFMV)
                Next

            Else

                ' Otherwise the rows are rebuilt from the dictionary, sorted by description, and
                ' the first month's quantity cell (column 4) is selected.
                .agxClearRows()

                For Each objAccount As clsGXAccounts In mdicGenAssets.Values
                    'Fill with new data
                    SetGridRowGen(.agxAddRow, objAccount, dicAccountFMV)
                Next

                'Set selection and sort
                .agxSort(SortFlags.Ascending, menmColsGen.Description)
                .agxSelect(.agxFirstRow, CalcAccountFMVColumn(1, menmColsGen.FairMarketQuantity), True)

            End If

            .agxRedrawOn()

        End With

        'restore grid changed event handler
        AddHandler cflxGen.agxCellChanged, AddressOf cflxGen_agxCellChanged

    End Sub

#End Region

#Region "capital"

    ''' <summary>
    ''' Capital-asset counterpart of MergeAccountFairMarketValues. Records are grouped by asset ID
    ''' and ordered by month, and a duplicate month overwrites the earlier record.
    ''' </summary>
    Private Sub MergeCapitalAssetFairMarketValues( _
        ByVal dicDest As IDictionary(Of String, SortedList(Of Integer, clsGXCapitalAssetFairMarketValues)), _
        ByVal obj As clsGXCapitalAssetFairMarketValues)
        'Merge a capital asset fair market value into a list with key of capital asset ID
        'the SortedList and indexed by month
        If Not dicDest.ContainsKey(obj.CapitalAssetID) Then
            dicDest.Add(obj.CapitalAssetID, New SortedList(Of Integer, clsGXCapitalAssetFairMarketValues))
        End If
        dicDest(obj.CapitalAssetID)(obj.Month) = obj
    End Sub

    ''' <summary>
    ''' Writes one capital-asset row. Months without a stored record get a zero value and Nothing in
    ''' the hidden object column.
    ''' </summary>
    Private Sub SetGridRowCap(ByVal intRow As Integer, _
            ByVal objCapitalAsset As clsGXCapitalAssets, _
            ByVal dic As Dictionary(Of String, SortedList(Of Integer, clsGXCapitalAssetFairMarketValues)))
        With cflxCap

            .Item(intRow, menmColsCap.CapitalAssetID) = objCapitalAsset.CapitalAssetID
            .Item(intRow, menmColsCap.ClassNo) = objCapitalAsset.GetCCASchedule.ClassNumber
            .Item(intRow, menmColsCap.Description) = objCapitalAsset.Description
            .Item(intRow, menmColsCap.PurchaseDate) = objCapitalAsset.PurchaseDate
            .Item(intRow, menmColsCap.OriginalCost) = objCapitalAsset.OriginalCost
            ' The business share of the adjusted cost. For example, 1000 at a BusinessPercent of
            ' 60 gives 1000*60/100 = 600.
            .Item(intRow, menmColsCap.BusinessAdjCost) = objCapitalAsset.AdjustedCost * objCapitalAsset.BusinessPercent / 100

            For i As Integer = 1 To 12
                If dic.ContainsKey(objCapitalAsset.CapitalAssetID) AndAlso dic(objCapitalAsset.CapitalAssetID).ContainsKey(i) Then
                    .Item(intRow, CalcCapitalAssetFMVColumn(i, menmColsCap.MarketValue)) = dic(objCapitalAsset.CapitalAssetID)(i).TotalValue
                    .Item(intRow, CalcCapitalAssetFMVColumn(i, menmColsCap.objCapitalAssetFMV)) = dic(objCapitalAsset.CapitalAssetID)(i)
                Else
                    .Item(intRow, CalcCapitalAssetFMVColumn(i, menmColsCap.MarketValue)) = Decimal.Zero
                    .Item(intRow, CalcCapitalAssetFMVColumn(i, menmColsCap.objCapitalAssetFMV)) = Nothing
                End If
            Next

        End With
    End Sub

    ''' <summary>
    ''' Same flow as FillGridGen for capital assets. A rebuild sorts by class number and then
    ''' description, and selects month 1's value cell (column 6).
    ''' </summary>
    Private Sub FillGridCap()
        'get list of existing value
        Dim dicCapAssetFMV As New Dictionary(Of String, SortedList(Of Integer, clsGXCapitalAssetFairMarketValues))

        'merge current value
        dicCapAssetFMV.Merge(mgrGXFairMarketValues.GetCapitalAssetFairMarketValuesListByYear(cboYear.AEValue), _
            AddressOf MergeCapitalAssetFairMarketValues)

        'Remove changed handler to avoid raising event
        RemoveHandler cflxCap.agxCellChanged, AddressOf cflxCap_agxCellChanged

        With cflxCap
            .agxRedrawOff()

            'This code is not necessary if sorting is turned off
            'If we want to keep current sorting, we could retain a grid of sorted keys and just
            'update the data in the terms of columns on the grid
            If mdicCapAssets.Keys.ToHashSet.SetEquals(.ToList(Of String)(0)) Then

                'update existing grid data
                For intRow As Integer = .agxFirstRow To .agxLastRow
                    SetGridRowCap(intRow, mdicCapAssets(.Item(intRow, menmColsCap.CapitalAssetID)), dicCapAssetFMV)
                Next

            Else

                .agxClearRows()

                For Each objCapAsset As clsGXCapitalAssets In mdicCapAssets.Values
                    SetGridRowCap(.agxAddRow, objCapAsset, dicCapAssetFMV)
                Next

                'Set selection and sort
                .agxSortMulti(SortFlags.Ascending, {menmColsCap.ClassNo, menmColsCap.Description})
                .agxSelect(.agxFirstRow, menmColsCap.MarketValue, True)

            End If

            .agxRedrawOn()

        End With

        'reset the changed handler
        AddHandler cflxCap.agxCellChanged, AddressOf cflxCap_agxCellChanged

    End Sub

#End Region

#End Region

#Region "get changed FMV data"

    'Returns changed or new account fair market value object
    Private Function GetChangedAccountFairMarketValues() As List(Of clsGXAccountFairMarketValues)
        'Gather all changed or new account fair market values

        Dim objAccountFMV As clsGXAccountFairMarketValues
        ' cur holds the quantity and dec the unit value read from the grid for the month being
        ' checked.
        Dim cur, dec As Decimal
        Dim intRepeaterStart As Integer
        Dim strAccountID As String

        Dim lstAccountFMV As New List(Of clsGXAccountFairMarketValues)

        intRepeaterStart = 1
        With cflxGen
            ' Only months that already hold a record object are considered. These are records
            ' loaded from storage or created by the cell-changed handler, so untouched empty
            ' months produce nothing.
            For intRow As Integer = .agxFirstRow To .agxLastRow
                If intRepeaterStart = 1 Then
                    For intMonth As Integer = 1 To 12
                        objAccountFMV = TryCast(.Item(intRow, CalcAccountFMVColumn(intMonth, menmColsGen.objAccountFMV)), clsGXAccountFairMarketValues)
                        If Not objAccountFMV Is Nothing Then
                            cur = CDec(.Item(intRow, CalcAccountFMVColumn(intMonth, menmColsGen.FairMarketQuantity)))
                            dec = CDec(.Item(intRow, CalcAccountFMVColumn(intMonth, menmColsGen.UnitValue)))
                            strAccountID = objAccountFMV.AccountID

                            'add a fair market value if it is a new one OR
                            'if quantity or unit value has changed
                            If objAccountFMV.RowID.Length = 0 OrElse _
                                (objAccountFMV.Quantity <> cur Or _
                                objAccountFMV.UnitValue <> dec) Then

                                ' A copy of the grid's object is updated and added, so a failed save
                                ' leaves the grid's record as stored. An empty RowID marks a record
                                ' that has not been stored yet.
                                objAccountFMV = objAccountFMV.Clone
                                objAccountFMV.Quantity = cur
                                objAccountFMV.UnitValue = dec
                                lstAccountFMV.Add(objAccountFMV)

                                'estimate chagne for the remaining month if it is quarterly or annually
                                Dim intYearEnd As mgrGXStatic.genmFairMarketValueView = CType(cboView.AEValue, mgrGXStatic.genmFairMarketValueView)
                                ' The spread is how many earlier months share the edited value: 2
                                ' in quarterly view, 11 in annual view, otherwise none.
                                Dim intSpread As Integer
                                Select Case intYearEnd
                                    Case mgrGXStatic.genmFairMarketValueView.Quarterly
                                        intSpread = 2
                                    Case mgrGXStatic.genmFairMarketValueView.Annually
                                        intSpread = 11
                                    Case Else
                                        intSpread = 0
                                End Select

                                'add these new FMV into the list if the account is set to annual or quarterly basis
                                For i As Integer = intSpread To 1 Step -1
                                    objAccountFMV = TryCast(.Item(intRow, CalcAccountFMVColumn(intMonth - i, menmColsGen.objAccountFMV)), clsGXAccountFairMarketValues)
                                    If objAccountFMV Is Nothing Then
                                        objAccountFMV = New clsGXAccountFairMarketValues
                                    End If
                                    objAccountFMV = objAccountFMV.Clone
                                    objAccountFMV.AccountID = strAccountID
                                    objAccountFMV.Year = cboYear.AEValue
                                    objAccountFMV.Month = intMonth - i
                                    objAccountFMV.Quantity = cur
                                    objAccountFMV.UnitValue = dec
                                    lstAccountFMV.Add(objAccountFMV)
                                Next
                            End If
                        End If
                    Next
                End If
            Next
        End With

        ' Rows from every account are returned in one list for UpdateAccountFairMarketValuesList.
        Return lstAccountFMV
    End Function

    'Returns new or changed capital asset fair market value
    Private Function GetChangedCapitalAssetFairMarketValues() As List(Of clsGXCapitalAssetFairMarketValues)
        'Gather all changed or new capital asset fair market values

        Dim objCapAssetFMV As clsGXCapitalAssetFairMarketValues
        Dim objCapAssetFMVSpread As clsGXCapitalAssetFairMarketValues
        Dim dec As Decimal
        Dim strCapAssetID As String
        Dim lstCapAssetFMV As New List(Of clsGXCapitalAssetFairMarketValues)

        ' When the capital tab was removed by preference the grid is never read, and an empty list
        ' is returned.
        If tabMain.TabPages.Contains(tbpCapitalAssets) Then

            With cflxCap
                For intRow As Integer = .agxFirstRow To .agxLastRow
                    For intMonth As Integer = 1 To 12
                        objCapAssetFMV = TryCast(.Item(intRow, CalcCapitalAssetFMVColumn(intMonth, menmColsCap.objCapitalAssetFMV)), clsGXCapitalAssetFairMarketValues)

                        If Not objCapAssetFMV Is Nothing Then
                            ' The grid's value is compared with the record's TotalValue. A record
                            ' is included if it is unstored or the value differs.
                            dec = CDec(.Item(intRow, CalcCapitalAssetFMVColumn(intMonth, menmColsCap.MarketValue)))
                            strCapAssetID = objCapAssetFMV.CapitalAssetID
                            'add a fair market value if it is a new one OR
                            'if total value has changed
                            If objCapAssetFMV.RowID.Length = 0 OrElse _
                                objCapAssetFMV.TotalValue <> dec Then

                                objCapAssetFMV = objCapAssetFMV.Clone
                                objCapAssetFMV.TotalValue = dec
                                lstCapAssetFMV.Add(objCapAssetFMV)

                                'estimate chagne for the remaining month if it is quarterly or annually
                                Dim intView As mgrGXStatic.genmFairMarketValueView = CType(cboView.AEValue, mgrGXStatic.genmFairMarketValueView)
                                Dim intSpread As Integer
                                Select Case intView
                                    Case mgrGXStatic.genmFairMarketValueView.Quarterly
                                        intSpread = 2
                                    Case mgrGXStatic.genmFairMarketValueView.Annually
                                        intSpread = 11
                                    Case Else
                                        intSpread = 0
                                End Select

                                'add these new FMV into the list if the account is set to annual or quarterly basis
                                For i As Integer = intSpread To 1 Step -1
                                    ' A separate variable is used for the spread months, so
                                    ' objCapAssetFMV keeps referring to the edited month's copy
                                    ' while the earlier months of the quarter or year receive the
                                    ' same total.
                                    objCapAssetFMVSpread = TryCast(.Item(intRow, CalcCapitalAssetFMVColumn(intMonth - i, menmColsCap.objCapitalAssetFMV)), clsGXCapitalAssetFairMarketValues)
                                    If objCapAssetFMVSpread Is Nothing Then objCapAssetFMVSpread = New clsGXCapitalAssetFairMarketValues
                                    objCapAssetFMVSpread = objCapAssetFMVSpread.Clone
                                    objCapAssetFMVSpread.Month = intMonth - i
                                    objCapAssetFMVSpread.CapitalAssetID = strCapAssetID
                                    objCapAssetFMVSpread.Year = cboYear.AEValue
                                    objCapAssetFMVSpread.TotalValue = dec
                                    lstCapAssetFMV.Add(objCapAssetFMVSpread)
                                Next
                            End If
                        End If
                    Next
                Next
            End With
        End If

        Return lstCapAssetFMV
    End Function

#End Region

#Region "grid editing"

    Private Sub StartEditing(ByVal flx As agxFlexGrid)
        ' Editing is started only when there is a row to edit and the form is not under the
        ' year-end restriction.
        If flx.agxRowCount > 0 And Not mblnYERestrict Then flx.StartEditing()
    End Sub

#End Region

#Region "year end restriction rules and checks"

    ''' <summary>
    ''' Sets the form's edit rules from the application mode. Accountant mode disables Save and
    ''' turns on mblnYERestrict. The listed client modes, and any other mode, leave everything
    ''' editable.
    ''' </summary>
    Private Sub EnableYearEnd()
        Dim enmStatus As mgrGXStatic.genmApplicationMode

        'business rules based on app mode
        enmStatus = mgrGXSystemSettings.Settings.ApplicationMode
        Select Case enmStatus
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet,
                 mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                'do nothing, all options are available

            Case mgrGXStatic.genmApplicationMode.Accountant
                'restrict yearend
                btnSave.Enabled = False
                mblnYERestrict = True

        End Select

    End Sub

#End Region

#Region "form events"

    ''' <summary>
    ''' With unsaved edits the user is prompted. Cancel keeps the form open, Yes saves and keeps it
    ''' open if saving fails, and any other answer closes the form and discards the edits.
    ''' </summary>
    Private Sub frmFairMarketValue_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) _
    Handles Me.Closing

        If mblnDirty = True Then
            BringToFront()
            Select Case utlMsg.ShowSaveConfirmation
                Case DialogResult.Cancel
                    e.Cancel = True
                Case DialogResult.Yes
                    If Not Save() Then e.Cancel = True
            End Select
        End If

    End Sub

#Region "toolbar/button events"

    Private Sub btnSave_agxClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        ' The result is ignored here because Save reports its own failures through glbError.
        Save()
    End Sub

    Private Sub btnClose_agxClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#End Region

#Region "tabbed grid changed events"

    Private Sub tabMain_Selecting(ByVal sender As Object, ByVal e As TabControlCancelEventArgs) _
    Handles tabMain.Selecting
        ' Same prompt as on closing, answered before the tab switch. Save gathers changes only
        ' from the tab reported as selected.
        If mblnDirty Then
            Select Case utlMsg.ShowSaveConfirmation
                Case DialogResult.Cancel
                    e.Cancel = True
                Case DialogResult.Yes
                    If Not Save() Then e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub tabMain_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles tabMain.SelectedIndexChanged
        ' The newly shown grid is rebuilt from stored data, so any discarded edits disappear, and
        ' the dirty flag is cleared.
        If tabMain.SelectedTab Is tbpGeneralAssets Then
            FormatGridGen()
            FillGridGen()
            StartEditing(cflxGen)
        Else
            FormatGridCap()
            FillGridCap()
            StartEditing(cflxCap)
        End If

        AEFormDoResize()
        mblnDirty = False

    End Sub

#End Region

#Region "filtering combo events"

    ''' <summary>
    ''' Runs before the year changes, so edits can be saved under the year they were entered for.
    ''' Cancelling keeps the old year.
    ''' </summary>
    Private Sub cboYear_EditValueChanging(ByVal sender As Object, ByVal e As ChangingEventArgs) _
    Handles cboYear.EditValueChanging

        If mblnDirty Then
            Select Case utlMsg.ShowSaveConfirmation
                Case DialogResult.Cancel
                    e.Cancel = True
                Case DialogResult.Yes
                    If Not Save() Then e.Cancel = True
            End Select
        End If

    End Sub

    Private Sub cboView_EditValueChanging(ByVal sender As Object, ByVal e As ChangingEventArgs) _
    Handles cboView.EditValueChanging

        If mblnDirty Then
            Select Case utlMsg.ShowSaveConfirmation
                Case DialogResult.Cancel
                    e.Cancel = True
                Case DialogResult.Yes
                    ' The view value from before the change is passed, so the saved preference
                    ' records the outgoing view rather than the one being selected.
                    If Not Save(CType(e.OldValue, Integer)) Then e.Cancel = True
            End Select
        End If

    End Sub

    ''' <summary>
    ''' The grid is reformatted as well as refilled, because the column headers include the year
    ''' text.
    ''' </summary>
    Private Sub cboYear_AEModified(ByVal sender As Object, ByVal e As EventArgs) Handles cboYear.AEModified
        If tabMain.SelectedTab Is tbpGeneralAssets Then
            FormatGridGen()
            FillGridGen()
        Else
            FormatGridCap()
            FillGridCap()
        End If

        AEFormDoResize()
        mblnDirty = False

    End Sub

#End Region

#Region "grid cell changed events"
    ''' <summary>
    ''' Marks the form dirty and keeps the edited month consistent. It ensures a record object
    ''' exists and recomputes the read-only total. An existing object is left unchanged, so
    ''' GetChangedAccountFairMarketValues can still compare it with the grid.
    ''' </summary>
    Private Sub cflxGen_agxCellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxGen.agxCellChanged

        mblnDirty = True
        'set fair market value for selected cell
        With cflxGen
            ' Only month columns carry UserData, so edits to fixed columns only set the dirty
            ' flag.
            If .Cols(e.Col).UserData IsNot Nothing Then
                'disable changed event
                RemoveHandler cflxGen.agxCellChanged, AddressOf cflxGen_agxCellChanged

                Dim intMonth As Integer = CInt(.Cols(e.Col).UserData)
                Dim cur As Decimal = CDec(.Item(e.Row, CalcAccountFMVColumn(intMonth, menmColsGen.FairMarketQuantity)))
                Dim dec As Decimal = CDec(.Item(e.Row, CalcAccountFMVColumn(intMonth, menmColsGen.UnitValue)))

                If .Item(e.Row, CalcAccountFMVColumn(intMonth, menmColsGen.objAccountFMV)) Is Nothing Then
                    ' A new object has no stored RowID, so it is saved as a new record. It starts
                    ' with the cell values at creation time.
                    Dim objAccountFMV As New clsGXAccountFairMarketValues
                    objAccountFMV.AccountID = CStr(.Item(e.Row, menmColsGen.AccountID))
                    objAccountFMV.Year = cboYear.AEValue
                    objAccountFMV.Month = intMonth
                    objAccountFMV.Quantity = cur
                    objAccountFMV.UnitValue = dec
                    .Item(e.Row, CalcAccountFMVColumn(intMonth, menmColsGen.objAccountFMV)) = objAccountFMV
                End If

                ' For example, a quantity of 4 and a unit value of 12.50 give a total of 50.00.
                .Item(e.Row, CalcAccountFMVColumn(intMonth, menmColsGen.FairMarketValue)) = cur * dec

                'enable changed event
                AddHandler cflxGen.agxCellChanged, AddressOf cflxGen_agxCellChanged
            End If
        End With

    End Sub

    ''' <summary>
    ''' Capital-grid counterpart: marks the form dirty and creates a record object for a month that
    ''' has none. No total is derived, because the value cell is itself the total.
    ''' </summary>
    Private Sub cflxCap_agxCellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxCap.agxCellChanged
        mblnDirty = True
        'set fair market total value for selected cell
        With cflxCap
            If cflxCap.Cols(e.Col).UserData IsNot Nothing Then
                'disable changed event
                RemoveHandler cflxCap.agxCellChanged, AddressOf cflxCap_agxCellChanged

                Dim intMonth As Integer = CInt(cflxCap.Cols(e.Col).UserData)
                Dim dec As Decimal = CDec(.Item(e.Row, CalcCapitalAssetFMVColumn(intMonth, menmColsCap.MarketValue)))

                If .Item(e.Row, CalcCapitalAssetFMVColumn(intMonth, menmColsCap.objCapitalAssetFMV)) Is Nothing Then
                    Dim objCapitalAssetFMV As New clsGXCapitalAssetFairMarketValues
                    objCapitalAssetFMV.CapitalAssetID = CStr(.Item(e.Row, menmColsCap.CapitalAssetID))
                    objCapitalAssetFMV.Year = cboYear.AEValue
                    objCapitalAssetFMV.Month = intMonth
                    objCapitalAssetFMV.TotalValue = dec
                    .Item(e.Row, CalcCapitalAssetFMVColumn(intMonth, menmColsCap.objCapitalAssetFMV)) = objCapitalAssetFMV
                End If

                'enable changed event
                AddHandler cflxCap.agxCellChanged, AddressOf cflxCap_agxCellChanged

            End If
        End With

    End Sub

#End Region

#Region "secondary toolbar click events"

    ''' <summary>
    ''' The Excel and Print commands are each reached through two links. The general-assets link
    ''' acts on the general grid and any other link on the capital grid.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdExcel.Click
        If e.CallerLink Is cmlExcelGeneralAssets Then
            cflxGen.agxOpenInExcel()
        Else
            cflxCap.agxOpenInExcel()
        End If
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        If e.CallerLink Is cmlPrintGeneralAssets Then
            utlCmn.PrintGrid(cflxGen)
        Else
            utlCmn.PrintGrid(cflxCap)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' The view changes both headers and which month columns are visible, so the grid is
    ''' reformatted before it is refilled.
    ''' </summary>
    Private Sub cboView_AEModified(ByVal sender As Object, ByVal e As EventArgs) Handles cboView.AEModified
        If tabMain.SelectedTab Is tbpGeneralAssets Then
            FormatGridGen()
            FillGridGen()
        Else
            FormatGridCap()
            FillGridCap()
        End If

        AEFormDoResize()
        mblnDirty = False
    End Sub

#End Region

#Region "Save"

    ''' <summary>
    ''' Saves and stores the current view as the preference.
    ''' </summary>
    Private Function Save() As Boolean
        Return Save(cboView.AEValue)
    End Function

    ''' <summary>
    ''' Only the selected tab's grid is scanned for changes; the other update receives an empty
    ''' list. OrElse means a failed account update skips the capital update. On failure the error is
    ''' shown, False is returned and the dirty flag stays set.
    ''' </summary>
    Private Function Save(ByVal intView As Integer) As Boolean

        'save
        If Not mgrGXFairMarketValues.UpdateAccountFairMarketValuesList(If(tabMain.SelectedTab Is tbpGeneralAssets, GetChangedAccountFairMarketValues, New List(Of clsGXAccountFairMarketValues))) OrElse _
            Not mgrGXFairMarketValues.UpdateCapitalAssetFairMarketValuesList(If(tabMain.SelectedTab Is tbpCapitalAssets, GetChangedCapitalAssetFairMarketValues, New List(Of clsGXCapitalAssetFairMarketValues))) Then
            glbError.ShowError()
            Return False
        End If

        'repopulate grids to see most recent data
        If tabMain.SelectedTab Is tbpGeneralAssets Then
            ' Reloading from storage replaces the grid's record objects with the saved ones, so
            ' the next save compares edits against the values just stored.
            Call FormatGridGen()
            Call FillGridGen()
        Else
            Call FormatGridCap()
            Call FillGridCap()
        End If

        'update preferences
        Try
            ' A failure to store the view preference is ignored and does not make the save fail.
            Dim objPref As clsGXPreferences = mgrGXPreferences.Settings
            objPref.FairMarketValueView = intView
            mgrGXPreferences.UpdatePreferences(objPref, False)
        Catch
            'do nothing
        End Try

        mblnDirty = False
        Return True

    End Function

#End Region

End Class
