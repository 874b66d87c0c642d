' Lets the user split expense transaction lines across commodities and assign a commodity to each
' production transaction line, each on its own tab. InitializeFormMostRecent fixes both lists to
' the latest transaction and applies each account's default split before showing the form; calling
' InitializeForm directly instead lets the user browse by fiscal year and transaction type.
' Selecting one expense row loads its saved allocation into the commodity grid, and each grid edit
' or crop-year change saves it at once. Selecting several rows switches to a percent-only grid
' whose values are saved to every selected row only on confirmation or Update Selected. The
' mblnLoading and mblnMapping flags keep event handlers from firing while the code fills grids,
' and the dirty helper tracks unsaved allocation edits.
Imports GARDENIA
Friend Class frmCommodityDetailEdit
    Inherits frmBase

#Region "Enums"

    ''' <summary>
    ''' Column indexes of flxExpense; the member order must match the order of the agxAddCol calls
    ''' in FormatExpenseGrid.
    ''' </summary>
    Private Enum menmColsExpense
        intTransactionDetailNo
        intTransactionNo
        intDate
        intNumber
        intAcctString
        intDescriptionTrans
        intAmount
    End Enum

    ''' <summary>
    ''' Column indexes of flxProduction; the member order must match the agxAddCol calls in
    ''' FormatProductionGrid.
    ''' </summary>
    Private Enum menmColsProduction
        intTransactionDetailNo
        intTransactionNo
        intDate
        intNumber
        intAcctString
        intDescriptionTrans
        intQuantity
        intQuantityLabel
        intCommodityId
    End Enum

    ''' <summary>
    ''' Column indexes shared by flxCommodities and flxCommoditiesMulti. The same values also index
    ''' the comma-separated header captions, so the message text must list its captions in this
    ''' order.
    ''' </summary>
    Public Enum menmColsCommodities
        intCommodityId
        intDescription
        intPercent
        intAmount
    End Enum

    ''' <summary>
    ''' Records whether the current commodity values came from a grid edit or from the Split button.
    ''' SaveDataExpenseMulti uses it to decide how to recompute amounts for each selected
    ''' transaction.
    ''' </summary>
    Public Enum menmLastEdit
        intGrid
        intSplit
    End Enum

#End Region

#Region "Member Variables"

    Private mobjDirtyHelper As New DirtyHelperNew
    ''' <summary>
    ''' Starts True so handlers ignore events raised while the form is built, until InitializeForm
    ''' clears it.
    ''' </summary>
    Private mblnLoading As Boolean = True
    Private mblnMapping As Boolean = True
    ''' <summary>
    ''' Empty means fiscal-year browsing mode. Any other value means the form is fixed to a single
    ''' transaction, which changes how GetExpenses, LoadCombos, ClearFormExpense and EnableMode
    ''' behave.
    ''' </summary>
    Private mstrDefaultTransactionID As String = String.Empty
    Private mobjDefaultTransaction As clsGXTransactions

    ''' <summary>
    ''' Keyed by TransactionDetailID, which is also the value in the hidden first column of
    ''' flxExpense, so a grid row can be traced back to its balance record.
    ''' </summary>
    Private mdicExpense As Dictionary(Of String, clsTransactionCommoditiesBalance)
    Private mdicProduction As Dictionary(Of String, clsTransactionCommoditiesBalance)
    ''' <summary>
    ''' Keyed by AccountID. Every balance shown in either grid must have its account here, because
    ''' the Dictionary indexer throws for a missing key.
    ''' </summary>
    Private mdicAccounts As Dictionary(Of String, clsGXAccounts)
    Private mlstCommodities As List(Of clsGXCommodities)

    ''' <summary>
    ''' Balance record of the expense row being allocated. CalculateAmount, CalculatePercent,
    ''' CalculateTotals and the split routines all read its Amount.
    ''' </summary>
    Private mobjTransactionExpense As clsTransactionCommoditiesBalance
    Private mlstTransComExpense As List(Of clsGXTransactionCommoditiesExpense)
    ''' <summary>
    ''' Set to intSplit by btnSplit_Click and set back to intGrid by ClearFormExpense and by every
    ''' grid edit.
    ''' </summary>
    Private mintLastEdit As menmLastEdit = menmLastEdit.intGrid
    ''' <summary>
    ''' Points at either flxCommodities or flxCommoditiesMulti. Because the field is WithEvents,
    ''' reassigning it moves the AfterEdit and ValidateEdit handlers to the grid now in use.
    ''' </summary>
    Private WithEvents mflxCommodities As agxFlexGrid

#End Region

#Region "Initialize Form"

    'CS_NOCLOSE: no Close command on the window menu
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            ' Adds the style bit to the base class's own ClassStyle, so the other class styles
            ' stay set.
            Dim cp As System.Windows.Forms.CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or 512
            Return cp
        End Get
    End Property

    Public Function InitializeFormMostRecent() As Boolean
        ' Uses the most recent transaction. Both balance lists are then built from its ID, so
        ' GetExpenses and GetProduction leave them as they are.
        Dim objLastTransaction As clsGXTransactions = mgrGXTransactions.GetLastTransaction
        mstrDefaultTransactionID = objLastTransaction.TransactionID

        mobjDefaultTransaction = mgrGXTransactions.GetByKey(mstrDefaultTransactionID)

        mdicExpense = mgrGXCommoditiesExpense.GetBalanceDictionaryByTransactionID(mstrDefaultTransactionID)
        mdicProduction = mgrGXCommoditiesProduction.GetBalanceDictionaryByTransactionID(mstrDefaultTransactionID)

        ' If the transaction has neither expense nor production lines, this returns False without
        ' setting up the form, and the caller can skip showing it.
        If mdicExpense.Count = 0 And mdicProduction.Count = 0 Then
            Return False
        Else
            Return InitializeForm()
        End If

    End Function

    Public Function InitializeForm() As Boolean
        Try
            mblnLoading = True

            AESetupBase(Me)
            mobjDirtyHelper.CreateEvents(Me)

            ' Leaves flxProduction out of the dirty tracking that CreateEvents wires up.
            ' Production edits are written right away in flxProduction_AfterEdit instead of going
            ' through IsDirty.
            mobjDirtyHelper.RemoveEvent(flxProduction)

            mdicAccounts = mgrGXAccounts.GetAccountsDictionary

            SetGuiStrings()
            SetControls()
            LoadCombos()
            FormatExpenseGrid()
            FormatProductionGrid()
            ' The commodity grids must be formatted and filled before FillExpenseGrid. That method
            ' calls EnableExpense, which writes the selected row's allocation onto the commodity
            ' rows.
            FormatCommodityGrid()
            FormatCommodityGridMulti()


            FillCommodityGrid()

            GetExpenses()
            FillExpenseGrid()

            GetProduction()
            FillProductionGrid()

            ' The flag is cleared before SetDefaultsForAllAndSave, so the row selections it makes
            ' also reach the flxExpense selection handlers.
            mblnLoading = False

            SetDefaultsForAllAndSave()
            EnableExpense()
            EnableMode()

            AESetupResize()

            mblnLoading = False

        Catch ex As Exception
            ' The error is stored in glbError and not shown here. Callers that get False are
            ' expected to display it, as lnkCommodities_LinkClicked does.
            glbError.SetError(ex)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Every caption comes from utlMsg by numeric message id.
    ''' </summary>
    Private Sub SetGuiStrings()
        Text = utlMsg.GetString(-1024577956)

        tbpExpense.Text = utlMsg.GetString(1622895411)
        tbpProduction.Text = utlMsg.GetString(-964392728)

        lblCurrentFiscalYearLabelExpense.agxText = utlMsg.GetString(-302995571)
        lblCurrentFiscalYearLabelProduction.agxText = utlMsg.GetString(1075605868)
        grpCommodities.Text = utlMsg.GetString(-2057586007)

        lblCropYear.Text = utlMsg.GetString(1459766460)
        lblTotal.Text = utlMsg.GetString(-1377031315)
        lblToAllocate.Text = utlMsg.GetString(-612634227)
        lblType.Text = utlMsg.GetString(2047101151)

        lnkCommodities.Text = utlMsg.GetString(-165319691)
        btnView.Text = utlMsg.GetString(-1495872048)
        btnSplit.Text = utlMsg.GetString(-1459425469)
        btnOk.Text = utlMsg.GetString(1882883125)
        btnUpdateSelected.Text = utlMsg.GetString(-1291316119)

        chkShowTransactionsCommodities.Text = utlMsg.GetString(-644306706)

    End Sub


    ''' <summary>
    ''' Acts only in single-transaction mode. If the transaction has expense lines, the production
    ''' tab is removed and the filter controls are hidden. Otherwise the expense tab is removed, and
    ''' InitializeFormMostRecent has already made sure production lines exist in that case.
    ''' </summary>
    Private Sub EnableMode()
        If mstrDefaultTransactionID <> String.Empty Then
            If mdicExpense.Count > 0 Then
                tabMain.TabPages.Remove(tbpProduction)

                'hide controls
                lblType.Visible = False
                lblCurrentFiscalYearLabelExpense.Visible = False
                cboFiscalYearExpense.Visible = False
                cboTransType.Visible = False

            Else
                tabMain.TabPages.Remove(tbpExpense)

            End If
        End If
    End Sub


    ''' <summary>
    ''' Chooses the commodity grid from the size of the expense selection. One row uses the full
    ''' grid and loads that row's saved split. Several rows use the multi grid, which starts at zero
    ''' and whose percents will be applied to every selected row. No selection shows the full grid
    ''' cleared.
    ''' </summary>
    Private Sub EnableExpense()

        If flxExpense.Rows.Selected.Count = 1 Then
            mflxCommodities = flxCommodities
            flxCommodities.Visible = True
            flxCommoditiesMulti.Visible = False

            lblTotalPercent.Visible = True
            lblRemainingPercent.Visible = True

            btnView.Enabled = True

            ' ClearFormExpense must run before MapToFormExpense. Commodities with no saved
            ' allocation must show 0, because mapping writes only the rows that match saved lines.
            ClearFormExpense()
            MapToFormExpense()
        ElseIf flxExpense.Rows.Selected.Count > 1 Then
            mflxCommodities = flxCommoditiesMulti
            flxCommodities.Visible = False
            flxCommoditiesMulti.Visible = True

            lblTotalPercent.Visible = False
            lblRemainingPercent.Visible = False

            btnView.Enabled = False

            ClearFormExpense()

        Else
            mflxCommodities = flxCommodities
            flxCommodities.Visible = True
            flxCommoditiesMulti.Visible = False

            lblTotalPercent.Visible = True
            lblRemainingPercent.Visible = True

            btnView.Enabled = False
            ClearFormExpense()
        End If

        ' With no commodities or no expense rows there is nothing to allocate, so the crop year,
        ' the grid and Split are all disabled.
        If mflxCommodities.agxRowCount = 0 Or flxExpense.agxRowCount = 0 Then
            cboCropYear.Enabled = False
            mflxCommodities.Enabled = False
            btnSplit.Enabled = False
        Else
            cboCropYear.Enabled = True
            mflxCommodities.Enabled = True
            btnSplit.Enabled = True
        End If

        ' Update Selected is needed only in multi-row mode, where edits are not saved
        ' automatically.
        If mflxCommodities.agxRowCount > 0 And flxExpense.Rows.Selected.Count > 1 Then
            btnUpdateSelected.Enabled = True
        Else
            btnUpdateSelected.Enabled = False
        End If

        If mflxCommodities.agxRowCount = 0 Or flxExpense.agxRowCount = 0 Then
            lblTotalAmount.Visible = False
            lblTotalPercent.Visible = False
            lblRemainingAmount.Visible = False
            lblRemainingPercent.Visible = False
        Else
            lblTotalAmount.Visible = True
            ' With several rows selected the percent labels stay hidden, and CalculateTotals
            ' writes the percent totals into the amount labels instead.
            lblTotalPercent.Visible = flxExpense.Rows.Selected.Count <= 1
            lblRemainingAmount.Visible = True
            lblRemainingPercent.Visible = flxExpense.Rows.Selected.Count <= 1
        End If

    End Sub

    Private Sub SetControls()
        chkShowTransactionsCommodities.Checked = mgrGXPreferences.Settings.ShowTransactionsCommodities
    End Sub

    Private Sub LoadCombos()
        cboTransType.AESetup(mgrGXStatic.StListTransactionTypeCommodityDetailEdit, True)

        ' In single-transaction mode the lists are already fixed to that transaction, so the
        ' fiscal-year filters are hidden rather than loaded.
        If mobjDefaultTransaction Is Nothing Then
            cboFiscalYearExpense.AESetup()
            cboFiscalYearProduction.AESetup()
        Else
            cboFiscalYearExpense.Visible = False
            lblCurrentFiscalYearLabelExpense.Visible = False
            cboFiscalYearProduction.Visible = False
            lblCurrentFiscalYearLabelProduction.Visible = False
        End If

        LoadCropYearCombo()
    End Sub

    Private Sub cboFiscalYearExpense_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFiscalYearExpense.AEModified
        ' Changing the fiscal year may discard pending multi-row edits, so CheckSaveMulti asks
        ' first. Cancelling leaves the grid unrefreshed.
        If mblnLoading Or mblnMapping Then Exit Sub
        If Not CheckSaveMulti() Then Exit Sub
        ' The crop-year list is built from the fiscal year, so it is reloaded together with the
        ' grid.
        mblnLoading = True
        LoadCropYearCombo()
        RefreshGridExpense()
        mblnLoading = False
    End Sub

    Private Sub cboFiscalYearProduction_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFiscalYearProduction.AEModified
        ' No save prompt is needed here, because production changes are saved on each edit.
        If mblnLoading Or mblnMapping Then Exit Sub
        mblnLoading = True
        RefreshGridProduction()
        mblnLoading = False
    End Sub

    ''' <summary>
    ''' In browsing mode the crop years follow the chosen fiscal year, so cboFiscalYearExpense must
    ''' be set up before this runs. In single-transaction mode they follow the transaction date.
    ''' </summary>
    Private Sub LoadCropYearCombo()
        If mobjDefaultTransaction Is Nothing Then
            cboCropYear.AESetup(mgrGXCommodities.GetDefaultCropYearsAsListItem(cboFiscalYearExpense.AEValue))
        Else
            cboCropYear.AESetup(mgrGXCommodities.GetDefaultCropYearsAsListItem(mobjDefaultTransaction.TransactionDate))
        End If
    End Sub

    ''' <summary>
    ''' Wired to AEModified, the same event as the fiscal-year combo, despite the method's name.
    ''' </summary>
    Private Sub cboTransType_agxSelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTransType.AEModified
        If mblnLoading Or mblnMapping Then Exit Sub
        If Not CheckSaveMulti() Then Exit Sub
        RefreshGridExpense()
    End Sub

    Private Sub RefreshGridExpense()
        GetExpenses()
        FillExpenseGrid()
    End Sub

    Private Sub RefreshGridProduction()
        GetProduction()
        FillProductionGrid()
    End Sub

    ''' <summary>
    ''' Does nothing in single-transaction mode. Otherwise the value "All" loads every expense
    ''' balance for the fiscal year, and any other value filters by that transaction type.
    ''' </summary>
    Private Sub GetExpenses()
        If mstrDefaultTransactionID = String.Empty Then
            Select Case cboTransType.AEValue
                Case "All"
                    mdicExpense = mgrGXCommoditiesExpense.GetBalanceDictionary(cboFiscalYearExpense.AEValue)
                Case Else
                    mdicExpense = mgrGXCommoditiesExpense.GetBalanceDictionaryByTransactionType(cboFiscalYearExpense.AEValue, cboTransType.AEValue)
            End Select
        End If
    End Sub

    Private Sub GetProduction()
        If mstrDefaultTransactionID = String.Empty Then
            mdicProduction = mgrGXCommoditiesProduction.GetBalanceDictionary(cboFiscalYearProduction.AEValue)
        End If
    End Sub

    ''' <summary>
    ''' Captions at indexes 2 to 6 of the message list line up with the enum columns. The first two
    ''' columns take literal names and hold only keys.
    ''' </summary>
    Private Sub FormatExpenseGrid()
        Dim astr() As String = Split(utlMsg.GetString(439746887), ","c)

        With flxExpense
            .agxInitializeGrid()

            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "TransactionDetailNo", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "TransactionNo", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, astr(2), 70, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astr(3), 70, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astr(4), 180, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astr(5), 180, True)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, astr(6), 75, True)

            ' ListBox selection allows several rows to be selected at once, which is what enables
            ' the multi-row allocation path.
            .agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
            .agxExtendLastCol = True

            ' These three styles are applied by SetRowGreen, SetRowBlue and SetRowRed. The names
            ' of those methods do not match the colours.
            .Styles.Add("DETAILEDGOOD").BackColor = Color.WhiteSmoke
            .Styles.Add("DETAILEDPARTIAL").BackColor = Color.FromArgb(220, 220, 255)
            .Styles.Add("DETAILEDBAD").BackColor = Color.FromArgb(255, 220, 220)
        End With

    End Sub

    Private Sub FillExpenseGrid()
        ' Set while rows are filled and the first row is selected, so the selection handlers and
        ' the crop-year handler do nothing until EnableExpense has run.
        mblnMapping = True

        flxExpense.agxRedrawOff()
        flxExpense.agxSetRowCount(mdicExpense.Count)

        ' Rows are written from index 1, which matches the flxExpense.Row >= 1 check in
        ' MapToFormExpense.
        Dim i As Integer = 1
        For Each obj As clsTransactionCommoditiesBalance In mdicExpense.Values
            FillExpenseGrid(i, obj)
            i += 1
        Next

        flxExpense.agxRedrawOn()

        If flxExpense.agxRowCount > 0 Then flxExpense.agxSelect(flxExpense.agxFirstRow, 0, False)

        EnableExpense()

        'do not save data if the editor is calling this sub
        mblnMapping = False

    End Sub

    ''' <summary>
    ''' Used in single-transaction mode. Each row is selected alone, so EnableExpense maps it and
    ''' SaveDataExpense takes the single-row path. A row with no saved split gets its account
    ''' defaults and is marked dirty, so it is written. A row that already has a split maps with
    ''' IsDirty False and is skipped.
    ''' </summary>
    Private Sub SetDefaultsForAllAndSave()

        If mstrDefaultTransactionID <> String.Empty Then

            For i As Integer = flxExpense.agxFirstRow To flxExpense.agxLastRow
                flxExpense.agxSelect(i, 0, False)
                EnableExpense()
                SaveDataExpense()
            Next

            ' Leaves the first row selected, so the form opens showing its allocation.
            flxExpense.agxSelect(flxExpense.agxFirstRow, 0, False)

        End If

    End Sub

    ''' <summary>
    ''' Writes one balance into a row and colours the row by allocation state. It is also called
    ''' after each save, to redraw just the row that changed.
    ''' </summary>
    Private Sub FillExpenseGrid(ByVal intRow As Integer, ByVal obj As clsTransactionCommoditiesBalance)

        flxExpense(intRow, menmColsExpense.intTransactionDetailNo) = obj.TransactionDetailID
        flxExpense(intRow, menmColsExpense.intTransactionNo) = obj.TransactionID
        flxExpense(intRow, menmColsExpense.intDate) = obj.TransactionDate
        flxExpense(intRow, menmColsExpense.intNumber) = obj.Reference
        flxExpense(intRow, menmColsExpense.intAcctString) = mdicAccounts(obj.AccountID).AccountString
        flxExpense(intRow, menmColsExpense.intDescriptionTrans) = obj.Description
        flxExpense(intRow, menmColsExpense.intAmount) = obj.Amount

        ' Equality is tested first. A CommodityBalance equal to Amount gets DETAILEDGOOD, zero
        ' gets DETAILEDBAD, and anything else gets DETAILEDPARTIAL. A line with Amount 0 and
        ' balance 0 therefore counts as good.
        If obj.CommodityBalance = obj.Amount Then
            SetRowGreen(flxExpense, intRow)
        ElseIf obj.CommodityBalance = 0 Then
            SetRowRed(flxExpense, intRow)
        Else
            SetRowBlue(flxExpense, intRow)
        End If

    End Sub

    Private Sub SetRowGreen(ByVal ctl As agxFlexGrid, ByVal intRow As Integer)
        ' The range covers every column of the row, including the hidden key columns.
        Dim AGRange As C1.Win.C1FlexGrid.CellRange = ctl.GetCellRange(intRow, 0, intRow, ctl.Cols.Count - 1)
        AGRange.Style = ctl.Styles("DETAILEDGOOD")
    End Sub

    Private Sub SetRowBlue(ByVal ctl As agxFlexGrid, ByVal intRow As Integer)
        Dim AGRange As C1.Win.C1FlexGrid.CellRange = ctl.GetCellRange(intRow, 0, intRow, ctl.Cols.Count - 1)
        AGRange.Style = ctl.Styles("DETAILEDPARTIAL")
    End Sub

    Private Sub SetRowRed(ByVal ctl As agxFlexGrid, ByVal intRow As Integer)
        Dim AGRange As C1.Win.C1FlexGrid.CellRange = ctl.GetCellRange(intRow, 0, intRow, ctl.Cols.Count - 1)
        AGRange.Style = ctl.Styles("DETAILEDBAD")
    End Sub

    Private Sub FormatProductionGrid()
        Dim astr() As String = Split(utlMsg.GetString(-701400152), ","c)

        With flxProduction
            .agxInitializeGrid()

            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "TransactionDetailNo", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "TransactionNo", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, astr(2), 75, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astr(3), 75, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astr(4), 195, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astr(5), 195, True)
            .agxAddCol(agxFlexGrid.meStyle.iQuantityReadOnly, astr(6), 80, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astr(7), 62, True)
            .agxAddCol(agxFlexGrid.meStyle.iCommodityId, astr(8), 195, True)
            ' The DataMap makes the cell show a commodity from the list while storing its ID.
            ' lnkCommodities_LinkClicked rebuilds it after the commodity list changes.
            .Cols(menmColsProduction.intCommodityId).DataMap = mgrGXCommodities.GetCommoditiesAsListDic

            .agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .agxExtendLastCol = True

        End With

    End Sub

    Private Sub FillProductionGrid()
        flxProduction.agxRedrawOff()
        flxProduction.agxSetRowCount(mdicProduction.Count)

        Dim i As Integer = 1
        For Each obj As clsTransactionCommoditiesBalance In mdicProduction.Values
            flxProduction(i, menmColsProduction.intTransactionDetailNo) = obj.TransactionDetailID
            flxProduction(i, menmColsProduction.intTransactionNo) = obj.TransactionID
            flxProduction(i, menmColsProduction.intDate) = obj.TransactionDate
            flxProduction(i, menmColsProduction.intNumber) = obj.Reference
            flxProduction(i, menmColsProduction.intAcctString) = mdicAccounts(obj.AccountID).AccountString
            flxProduction(i, menmColsProduction.intDescriptionTrans) = obj.Description
            ' The quantity is shown with its sign flipped when the line is not on the account's
            ' default column. For example, a Quantity of 10 on such a line is shown as -10.
            ' SaveDataProduction still saves the unsigned Quantity.
            If mdicAccounts(obj.AccountID).DefaultColumn = obj.Column Then
                flxProduction(i, menmColsProduction.intQuantity) = obj.Quantity
            Else
                flxProduction(i, menmColsProduction.intQuantity) = -obj.Quantity
            End If
            flxProduction(i, menmColsProduction.intQuantityLabel) = obj.QuantityLabel
            flxProduction(i, menmColsProduction.intCommodityId) = obj.CommodityId

            i += 1
        Next

        flxProduction.agxRedrawOn()

        If flxProduction.agxRowCount > 0 Then flxProduction.agxSelect(flxProduction.agxFirstRow, 0, False)

    End Sub

    ''' <summary>
    ''' The narrow first column holds the CommodityID. Code finds rows by this ID rather than by
    ''' position, because the rows are sorted after filling.
    ''' </summary>
    Private Sub FormatCommodityGrid()
        Dim astr() As String = Split(utlMsg.GetString(536795168), ","c)

        With flxCommodities
            .agxInitializeGrid()

            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "CommodityID", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astr(menmColsCommodities.intDescription), 130, True)
            .agxAddCol(agxFlexGrid.meStyle.iPercentCommodity, astr(menmColsCommodities.intPercent), 50, True)
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyNegative, astr(menmColsCommodities.intAmount), 80, True)

        End With

    End Sub


    Private Sub FormatCommodityGridMulti()
        Dim astr() As String = Split(utlMsg.GetString(536795168), ","c)

        With flxCommoditiesMulti
            .agxInitializeGrid()

            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "CommodityID", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, astr(menmColsCommodities.intDescription), 210, True)
            .agxAddCol(agxFlexGrid.meStyle.iPercentCommodity, astr(menmColsCommodities.intPercent), 50, True)
            ' In multi-row mode only percents are entered. The amount column is tiny because
            ' amounts are worked out per transaction when SaveDataExpenseMulti runs.
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyNegative, astr(menmColsCommodities.intAmount), 10, False)

        End With

    End Sub


    ''' <summary>
    ''' Both grids get the same commodity list, so the same loops and column indexes work on
    ''' whichever grid mflxCommodities points at.
    ''' </summary>
    Private Sub FillCommodityGrid()
        Dim ag As agxFlexGrid

        mlstCommodities = mgrGXCommodities.GetListAll()
        ag = flxCommodities
        FillCommodityGrid(ag)
        flxCommodities = ag

        ag = flxCommoditiesMulti
        FillCommodityGrid(ag)
        flxCommoditiesMulti = ag

    End Sub

    Private Sub FillCommodityGrid(ByRef ctl As agxFlexGrid)

        With ctl
            .agxRedrawOff()

            .agxSetRowCount(mlstCommodities.Count)
            Dim i As Integer = 1

            For Each obj As clsGXCommodities In mlstCommodities
                .SetData(i, menmColsCommodities.intCommodityId, obj.CommodityID)
                .SetData(i, menmColsCommodities.intDescription, obj.Description)
                i += 1
            Next

            .agxRedrawOn()
            ' Sorting by description means row order does not follow the list order, which is why
            ' mapping looks up rows by the ID column.
            .agxSort(C1.Win.C1FlexGrid.SortFlags.Ascending, menmColsCommodities.intDescription)

        End With

    End Sub

    ''' <summary>
    ''' Resets the active commodity grid to an empty split. mblnMapping is held so that setting the
    ''' crop year does not trigger cboCropYear_AEModified and save.
    ''' </summary>
    Private Sub ClearFormExpense()
        mintLastEdit = menmLastEdit.intGrid
        mblnMapping = True

        If mobjDefaultTransaction Is Nothing Then
            ' The default crop year is the year of the current fiscal year's end, or the
            ' transaction's year in single-transaction mode.
            cboCropYear.AEValue = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear.FiscalYearEnd.Year
        Else
            cboCropYear.AEValue = mobjDefaultTransaction.TransactionDate.Year
        End If

        For i As Integer = mflxCommodities.agxFirstRow To mflxCommodities.agxLastRow
            mflxCommodities(i, menmColsCommodities.intPercent) = 0
            mflxCommodities(i, menmColsCommodities.intAmount) = 0
        Next

        lblTotalPercent.Text = "0.0"
        lblTotalAmount.Text = "0.0"
        lblRemainingPercent.Text = "0.0"
        lblRemainingAmount.Text = "0.0"

        mobjDirtyHelper.IsDirty = False
        mblnMapping = False

    End Sub

    ''' <summary>
    ''' Loads the selected expense row's allocation into the grid. Saved lines take priority.
    ''' Account defaults are used only in single-transaction mode when nothing is saved yet.
    ''' </summary>
    Private Sub MapToFormExpense()

        Dim blnChanged As Boolean = False

        If flxExpense.Row >= 1 Then

            Dim strTransactionDetailID As String = CStr(flxExpense(flxExpense.Row, menmColsExpense.intTransactionDetailNo))
            Dim strCommodityID As String = String.Empty
            Dim decTransTotal As Decimal = 0D

            mblnMapping = True

            mobjTransactionExpense = mdicExpense(strTransactionDetailID)
            mlstTransComExpense = mgrGXCommoditiesExpense.GetListByTransactionDetailID(strTransactionDetailID)

            ' All saved lines share one crop year, so it is taken from the first line. Each amount
            ' goes onto the row with the same CommodityID, and its percent is worked out from the
            ' transaction amount.
            If mlstTransComExpense.Count > 0 Then
                cboCropYear.AEValue = mlstTransComExpense(0).CropYear

                For Each obj As clsGXTransactionCommoditiesExpense In mlstTransComExpense
                    decTransTotal += obj.Amount
                Next

                For Each objTCE As clsGXTransactionCommoditiesExpense In mlstTransComExpense

                    For i As Integer = mflxCommodities.agxFirstRow To mflxCommodities.agxLastRow
                        strCommodityID = CStr(mflxCommodities(i, menmColsCommodities.intCommodityId))

                        If objTCE.CommodityID = strCommodityID Then
                            mflxCommodities(i, menmColsCommodities.intAmount) = objTCE.Amount
                            CalculatePercent(i)

                        End If
                    Next

                Next objTCE

            ElseIf mstrDefaultTransactionID <> String.Empty Then
                Dim dicDefaults As Dictionary(Of String, clsGXTransactionCommoditiesExpense)

                ' Defaults come from the transaction's account. Each matching commodity gets the
                ' default percent, and its amount is worked out from that percent.
                dicDefaults = mgrGXCommoditiesExpense.GetDefaultsDictionaryByAccountID(mobjTransactionExpense.AccountID)

                If dicDefaults IsNot Nothing Then
                    Dim lstValue As New List(Of Decimal)
                    Dim lngDifferenceCalculatedMax As Integer = 0

                    For i As Integer = mflxCommodities.agxFirstRow To mflxCommodities.agxLastRow
                        strCommodityID = CStr(mflxCommodities(i, menmColsCommodities.intCommodityId))

                        If dicDefaults.ContainsKey(strCommodityID) Then
                            mflxCommodities(i, menmColsCommodities.intPercent) = dicDefaults(strCommodityID).TempPercent
                            CalculateAmount(i)
                            lstValue.Add(CDec(mflxCommodities(i, menmColsCommodities.intAmount)))
                            ' Keeps the last grid row that received a default. It stays 0 when no
                            ' commodity matched, so the adjustment below runs only if some row at
                            ' or after agxFirstRow was filled.
                            lngDifferenceCalculatedMax = i
                            blnChanged = True
                        End If
                    Next

                    If lngDifferenceCalculatedMax >= mflxCommodities.agxFirstRow Then
                        'get difference, so that total amount will not throw an error
                        Dim decDifference As Decimal = mgrGXCommoditiesExpense.GetDifferenceTCE(mobjTransactionExpense, lstValue)
                        ' Subtracts the difference returned by GetDifferenceTCE from the last
                        ' defaulted row, then recomputes that row's percent from the corrected
                        ' amount.
                        mflxCommodities(lngDifferenceCalculatedMax, menmColsCommodities.intAmount) _
                            = CDec(mflxCommodities(lngDifferenceCalculatedMax, menmColsCommodities.intAmount)) _
                            - decDifference

                        CalculatePercent(lngDifferenceCalculatedMax)
                    End If
                End If
            End If


            CalculateTotals()
            ' Applying defaults marks the form dirty so that SetDefaultsForAllAndSave writes them.
            ' Loading a saved split leaves it clean.
            mobjDirtyHelper.IsDirty = blnChanged
            mblnMapping = False
        End If

    End Sub

    ''' <summary>
    ''' Builds one line for every commodity row, zero amounts included, all using the crop year
    ''' currently in the combo.
    ''' </summary>
    Private Sub MapFromFormExpense()
        mlstTransComExpense = New List(Of clsGXTransactionCommoditiesExpense)
        Dim objTCE As clsGXTransactionCommoditiesExpense

        For i As Integer = mflxCommodities.agxFirstRow To mflxCommodities.agxLastRow
            objTCE = New clsGXTransactionCommoditiesExpense
            objTCE.CropYear = cboCropYear.AEValue()
            objTCE.CommodityID = CStr(mflxCommodities(i, menmColsCommodities.intCommodityId))
            objTCE.Amount = CDec(mflxCommodities(i, menmColsCommodities.intAmount))
            mlstTransComExpense.Add(objTCE)
        Next

    End Sub

    ''' <summary>
    ''' Saves only when exactly one row is selected, and otherwise returns the Boolean default of
    ''' False. Multi-row edits go through SaveDataExpenseMulti.
    ''' </summary>
    Private Function SaveDataExpense() As Boolean
        If flxExpense.Rows.Selected.Count = 1 Then
            Return SaveDataExpenseSingle()
        End If
    End Function

    Private Function SaveDataExpenseSingle() As Boolean
        If mflxCommodities.agxRowCount = 0 Then Return True
        ' A value still being typed in the focused control is committed first, so the save sees
        ' it.
        If TypeOf Me.ActiveControl Is IAEInputControl Then
            If Not (DirectCast(Me.ActiveControl, IAEInputControl)).agxCommitChange Then
                glbError.ShowError()
                Return False
            End If
        End If

        If Not mflxCommodities.agxCommitChange() Then Return False
        ' A form that is not dirty needs no write, so this is not treated as a failure.
        If Not mobjDirtyHelper.IsDirty() Then Return True

        'create new collection of the commodities
        mlstTransComExpense = New List(Of clsGXTransactionCommoditiesExpense)
        MapFromFormExpense()

        If Not mgrGXCommoditiesExpense.InsertUpdateTCE(mobjTransactionExpense, mlstTransComExpense) Then
            glbError.ShowError()
            SetErrorFocus()
            Return False
        Else
            Dim objB As clsTransactionCommoditiesBalance

            ' The balance is read back after saving, so the dictionary and the row colour match
            ' the stored allocation.
            objB = mgrGXCommoditiesExpense.GetByKey(mobjTransactionExpense.TransactionDetailID)

            mdicExpense(mobjTransactionExpense.TransactionDetailID) = objB
            FillExpenseGrid(flxExpense.Row, objB)

            mobjDirtyHelper.IsDirty = False
            Return True
        End If

    End Function

    ''' <summary>
    ''' Applies the commodity values in the multi grid to each selected visible row in turn. The
    ''' loop stops at the first failed save, leaving the rows before it saved.
    ''' </summary>
    Private Function SaveDataExpenseMulti() As Boolean
        Cursor.Current = Cursors.WaitCursor

        If mflxCommodities.agxRowCount = 0 Then Return True
        If TypeOf Me.ActiveControl Is IAEInputControl Then
            If Not (DirectCast(Me.ActiveControl, IAEInputControl)).agxCommitChange Then
                glbError.ShowError()
                Return False
            End If
        End If

        If Not mflxCommodities.agxCommitChange() Then Return False
        If Not mobjDirtyHelper.IsDirty() Then Return True

        Dim strDetailID As String

        For Each objTCE As C1.Win.C1FlexGrid.Row In flxExpense.Rows.Selected
            If objTCE.Visible Then
                ' Cell 0 is the hidden TransactionDetailNo column, which is the key into
                ' mdicExpense.
                strDetailID = CStr(objTCE(0))
                mobjTransactionExpense = mdicExpense.Item(strDetailID)

                ' After grid edits the shared percents are turned into amounts for this
                ' transaction. For example, 50% of a 30.00 line becomes 15.00. After Split, the
                ' amounts are divided evenly instead.
                Select Case mintLastEdit
                    Case menmLastEdit.intGrid
                        For i As Integer = mflxCommodities.agxFirstRow To mflxCommodities.agxLastRow
                            CalculateAmount(i)
                        Next

                    Case menmLastEdit.intSplit
                        SplitAmounts()

                End Select

                ' Passing 2 (the percent column) means a total of exactly 100% makes the last
                ' filled row absorb the rounding.
                CalculateTotals(2)

                'create new collection of the commodities
                mlstTransComExpense = New List(Of clsGXTransactionCommoditiesExpense)
                MapFromFormExpense()

                If Not mgrGXCommoditiesExpense.InsertUpdateTCE(mobjTransactionExpense, mlstTransComExpense) Then
                    glbError.ShowError()
                    SetErrorFocus()
                    Return False
                Else
                    Dim objB As clsTransactionCommoditiesBalance

                    objB = mgrGXCommoditiesExpense.GetByKey(mobjTransactionExpense.TransactionDetailID)

                    mdicExpense(mobjTransactionExpense.TransactionDetailID) = objB
                    FillExpenseGrid(objTCE.Index, objB)
                End If
            End If
        Next

        mobjDirtyHelper.IsDirty = False
        Return True

    End Function

    Private Function SaveDataProduction() As Boolean

        If Not flxProduction.agxCommitChange() Then Return False

        Dim objTCP As clsGXTransactionCommoditiesProduction
        Dim objTranBall As clsTransactionCommoditiesBalance
        Dim strDetailID As String

        ' Always saves the current row, which is the row AfterEdit just changed.
        strDetailID = CStr(flxProduction(flxProduction.Row, menmColsProduction.intTransactionDetailNo))
        objTranBall = mdicProduction(strDetailID)

        objTCP = New clsGXTransactionCommoditiesProduction

        objTCP.CommodityID = CStr(flxProduction(flxProduction.Row, menmColsProduction.intCommodityId))
        ' The crop year is the year of the transaction date. No crop-year combo is used for
        ' production.
        objTCP.CropYear = objTranBall.TransactionDate.Year
        objTCP.Quantity = objTranBall.Quantity


        ' Clearing the commodity removes the production link instead of saving an empty commodity.
        If objTCP.CommodityID = String.Empty Then
            If Not mgrGXCommoditiesProduction.DeleteTCP(objTranBall.TransactionDetailID) Then
                glbError.ShowError()
                SetErrorFocus()
                Return False
            Else
                Return True
            End If
        Else
            If Not mgrGXCommoditiesProduction.InsertUpdateTCP(objTranBall, objTCP) Then
                glbError.ShowError()
                SetErrorFocus()
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Moves to the control tied to the two ErrorField values it handles. Other values, and any
    ''' exception while changing focus, are ignored.
    ''' </summary>
    Private Sub SetErrorFocus()
        Try
            Select Case glbError.ErrorField
                Case 719
                    tabMain.SelectedTab = tbpExpense
                    cboCropYear.Focus()

                Case 720
                    tabMain.SelectedTab = tbpExpense
                    mflxCommodities.Focus()

            End Select

        Catch

        End Try
    End Sub

#End Region

#Region "Grid Events"

    Private Sub flxExpense_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxExpense.DoubleClick
        View()
    End Sub

    Private Sub flxProduction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxProduction.DoubleClick
        View()
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        View()
    End Sub

    ''' <summary>
    ''' Opens the quick transaction editor for the current row of whichever tab is showing. It does
    ''' nothing when that grid is empty.
    ''' </summary>
    Private Sub View()
        If tabMain.SelectedTab Is tbpExpense Then
            If flxExpense.agxRowCount = 0 Then Exit Sub
            Dim frm As New frmGXTransactionEditQuick
            frm.ShowDialog(CStr(flxExpense(flxExpense.Row, menmColsExpense.intTransactionNo)), True)
        Else
            If flxProduction.agxRowCount = 0 Then Exit Sub

            Dim frmV As New frmGXTransactionEditQuick
            frmV.ShowDialog(CStr(flxProduction(flxProduction.Row, menmColsProduction.intTransactionNo)), True)
        End If
    End Sub

    ''' <summary>
    ''' Amount is the rounded value of percent / 100 × the transaction Amount. For example, 25% of
    ''' 200.00 gives 50.00.
    ''' </summary>
    Private Sub CalculateAmount(ByVal intRow As Integer)

        mflxCommodities(intRow, menmColsCommodities.intAmount) _
        = utlCmn.Round((CDec(mflxCommodities(intRow, menmColsCommodities.intPercent)) / 100D) _
                                       * mobjTransactionExpense.Amount)

    End Sub

    ''' <summary>
    ''' A zero amount gives 0% without dividing. Otherwise percent is amount / Amount × 100, rounded
    ''' to one decimal. For example, 50.00 of 200.00 gives 25.0.
    ''' </summary>
    Private Sub CalculatePercent(ByVal intRow As Integer)

        If CDec(mflxCommodities(intRow, menmColsCommodities.intAmount)) = 0 Then
            mflxCommodities(intRow, menmColsCommodities.intPercent) = 0
        Else
            mflxCommodities(intRow, menmColsCommodities.intPercent) _
            = utlCmn.Round((CDec(mflxCommodities(intRow, menmColsCommodities.intAmount)) _
                                           / mobjTransactionExpense.Amount) * 100D, 1)
        End If

    End Sub

    ''' <summary>
    ''' Sums both columns and tracks the last row where both values are non-zero. When the total of
    ''' the edited column reaches its target exactly, that row absorbs the rounding. For example,
    ''' with amounts 33.33, 33.33 and 33.34 of 100.00 and percents of 33.3 each, the amount total
    ''' matches, so the last percent becomes 100 − 66.6 = 33.4.
    ''' </summary>
    Private Sub CalculateTotals(Optional ByVal intCol As Integer = menmColsCommodities.intAmount)
        Dim decAmount As Decimal = 0
        Dim decPercent As Decimal = 0
        Dim decTotalAmount As Decimal = 0
        Dim decTotalPercent As Decimal = 0
        Dim intLastAmountRow As Integer = -1

        For i As Integer = mflxCommodities.agxFirstRow To mflxCommodities.agxLastRow

            decAmount = CDec(mflxCommodities(i, menmColsCommodities.intAmount))
            decPercent = CDec(mflxCommodities(i, menmColsCommodities.intPercent))


            decTotalAmount += decAmount
            decTotalPercent += decPercent

            If decAmount <> 0 And decPercent <> 0 Then
                intLastAmountRow = i
            End If

        Next

        If intLastAmountRow <> -1 _
                And _
                ((intCol = menmColsCommodities.intAmount And decTotalAmount = mobjTransactionExpense.Amount) _
                Or (intCol = menmColsCommodities.intPercent And decTotalPercent = 100D)) Then
            decAmount = CDec(mflxCommodities(intLastAmountRow, menmColsCommodities.intAmount))
            decPercent = CDec(mflxCommodities(intLastAmountRow, menmColsCommodities.intPercent))

            mflxCommodities(intLastAmountRow, menmColsCommodities.intAmount) = mobjTransactionExpense.Amount - (decTotalAmount - decAmount)
            mflxCommodities(intLastAmountRow, menmColsCommodities.intPercent) = 100D - (decTotalPercent - decPercent)

            decTotalAmount = mobjTransactionExpense.Amount
            decTotalPercent = 100D
        End If

        ' In multi-row mode the percent labels are hidden, so the amount labels show the percent
        ' total and the remaining percent.
        If flxExpense.Rows.Selected.Count = 1 Then
            lblTotalPercent.Text = decTotalPercent.ToString("0.0")
            lblRemainingPercent.Text = String.Format("{0:0.0}", 100 - decTotalPercent)
            lblTotalAmount.Text = String.Format("{0:0.00}", decTotalAmount)
            lblRemainingAmount.Text = String.Format("{0:0.00}", mobjTransactionExpense.Amount - decTotalAmount)
        Else
            lblTotalAmount.Text = String.Format("{0:0.0}", decTotalPercent)
            lblRemainingAmount.Text = String.Format("{0:0.0}", 100 - decTotalPercent)
        End If

    End Sub

    ''' <summary>
    ''' Divides the transaction evenly across every commodity row and saves at once when one row is
    ''' selected. Refresh repaints the grid first.
    ''' </summary>
    Private Sub btnSplit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSplit.Click
        mintLastEdit = menmLastEdit.intSplit

        SplitPercent()
        SplitAmounts()
        CalculateTotals()

        Me.Refresh()
        SaveDataExpense()
    End Sub

    ''' <summary>
    ''' Every row except the last gets Round(100 / n, 1), and the last gets the remainder, so the
    ''' total is exactly 100. For example, three rows give 33.3, 33.3 and 33.4.
    ''' </summary>
    Private Sub SplitPercent()
        Dim decMultiplier As Decimal = 0
        Dim decTotal As Decimal = 0

        For i As Integer = mflxCommodities.agxFirstRow To mflxCommodities.agxLastRow
            If i = mflxCommodities.agxLastRow Then
                mflxCommodities(i, menmColsCommodities.intPercent) = 100D - decTotal
            Else
                decMultiplier = utlCmn.Round(CDec(100 / mflxCommodities.agxRowCount), 1)
                mflxCommodities(i, menmColsCommodities.intPercent) = decMultiplier
                decTotal += decMultiplier
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every row except the last gets utlCmn.Round(Amount / n), and the last gets Amount minus
    ''' their sum, so the column always totals the transaction amount.
    ''' </summary>
    Private Sub SplitAmounts()
        Dim decTotal As Decimal = 0
        Dim decMultiplier As Decimal = 0

        For i As Integer = mflxCommodities.agxFirstRow To mflxCommodities.agxLastRow
            If i = mflxCommodities.agxLastRow Then
                mflxCommodities(i, menmColsCommodities.intAmount) = mobjTransactionExpense.Amount - decTotal
            Else
                decMultiplier = utlCmn.Round(mobjTransactionExpense.Amount / mflxCommodities.agxRowCount)
                mflxCommodities(i, menmColsCommodities.intAmount) = decMultiplier
                decTotal += decMultiplier
            End If
        Next
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Pending multi-row edits are offered for saving first. Cancelling keeps the form open.
        If Not CheckSaveMulti() Then
            Exit Sub
        End If

        If mgrGXPreferences.Settings.ShowTransactionsCommodities <> chkShowTransactionsCommodities.Checked Then
            Dim objPreference As clsGXPreferences
            ' Works on a clone of the current settings, so the live settings change only through
            ' UpdatePreferences.
            objPreference = mgrGXPreferences.Settings.Clone
            objPreference.ShowTransactionsCommodities = chkShowTransactionsCommodities.Checked
            mgrGXPreferences.UpdatePreferences(objPreference, False)
        End If

        Me.Close()

    End Sub

    ''' <summary>
    ''' Cancels the selection change when the user cancels the save prompt or the multi-row save
    ''' fails, so unsaved multi-row values are not lost.
    ''' </summary>
    Private Sub flxExpense_BeforeSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxExpense.BeforeSelChange
        If mblnLoading Or mblnMapping Then Exit Sub

        If Not CheckSaveMulti() Then
            e.Cancel = True
        End If
    End Sub

    Private Sub flxExpense_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles flxExpense.AfterSelChange
        If mblnLoading Or mblnMapping Then Exit Sub

        EnableExpense()
    End Sub

    ''' <summary>
    ''' Prompts only when several rows are selected and the values are dirty, because single-row
    ''' edits are already saved on each change. Yes saves, No drops the changes by clearing the
    ''' dirty flag, and Cancel returns False. Any other result returns True.
    ''' </summary>
    Private Function CheckSaveMulti() As Boolean
        If flxExpense.Rows.Selected.Count > 1 And mobjDirtyHelper.IsDirty Then
            Select Case utlMsg.ShowSaveConfirmation()
                Case DialogResult.Yes
                    If Not SaveDataExpenseMulti() Then
                        Return False
                    End If

                Case DialogResult.No
                    mobjDirtyHelper.IsDirty = False

                Case DialogResult.Cancel
                    Return False

            End Select
        End If
        Return True
    End Function

    ''' <summary>
    ''' The edited column decides which value is worked out from the other. Totals are then settled,
    ''' and a single-row allocation is saved at once.
    ''' </summary>
    Private Sub mflxCommodities_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles mflxCommodities.AfterEdit
        mintLastEdit = menmLastEdit.intGrid

        If e.Col = menmColsCommodities.intAmount Then
            CalculatePercent(e.Row)
        Else
            CalculateAmount(e.Row)
        End If
        CalculateTotals(e.Col)

        SaveDataExpense()

    End Sub

    Private Sub flxProduction_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxProduction.AfterEdit
        SaveDataProduction()
    End Sub

    Private Sub mflxCommodities_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) _
        Handles mflxCommodities.ValidateEdit
        Dim decTotal As Decimal = 0

        ' Text that does not parse as a decimal skips every check. Column 3 is the amount column
        ' and column 2 is the percent column.
        If Decimal.TryParse(mflxCommodities.Editor.Text, decTotal) Then

            If e.Col = 3 Then
                ' An amount must have the same sign as the transaction. When Amount is zero or
                ' negative, positive entries are rejected.
                If mobjTransactionExpense.Amount > 0 Then
                    If decTotal < 0 Then
                        utlMsg.ShowErrorMessage(-854107437)
                        e.Cancel = True
                    End If
                Else
                    If decTotal > 0 Then
                        utlMsg.ShowErrorMessage(-854107437)
                        e.Cancel = True
                    End If
                End If
            End If

            ' decTotal already holds the new value, so adding the other rows gives the column
            ' total after the edit.
            For i As Integer = mflxCommodities.agxFirstRow To mflxCommodities.agxLastRow
                If i <> e.Row Then
                    decTotal += CDec(mflxCommodities(i, e.Col))
                End If
            Next

            If e.Col = 2 And decTotal > 100D Then
                utlMsg.ShowErrorMessage(177646554)
                e.Cancel = True
            End If

            ' The amount total may not go past the transaction amount in the direction of its
            ' sign. For example, with Amount 100.00 and 60.00 on the other rows, entering 50.00
            ' gives 110.00 and is rejected.
            If e.Col = 3 Then
                If mobjTransactionExpense.Amount > 0 Then
                    If decTotal > mobjTransactionExpense.Amount Then
                        utlMsg.ShowErrorMessage(177646554)
                        e.Cancel = True
                    End If
                Else
                    If decTotal < mobjTransactionExpense.Amount Then
                        utlMsg.ShowErrorMessage(177646554)
                        e.Cancel = True
                    End If
                End If

            End If

        End If
    End Sub

    Private Sub cboCropYear_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCropYear.AEModified
        If mblnLoading Or mblnMapping Then Exit Sub
        ' Saves only in single-row mode. The crop-year changes made by ClearFormExpense and
        ' MapToFormExpense are filtered out by mblnMapping.
        SaveDataExpense()
    End Sub

    Private Sub btnUpdateSelected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                Handles btnUpdateSelected.Click
        ' Saves the multi-row values straight away, without the confirmation prompt.
        SaveDataExpenseMulti()
    End Sub

#End Region

    Private Sub lnkCommodities_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) _
        Handles lnkCommodities.LinkClicked
        'open the list form, then refresh the grids
        Dim frm As New frmCommodityList
        If Not frm.InitializeForm Then
            glbError.ShowError()
            Exit Sub
        End If

        frm.ShowDialog()
        ' Commodities may have been added or changed, so both commodity grids and the production
        ' DataMap are rebuilt. Both transaction lists are then reloaded so that mapping runs
        ' against the new rows.
        FillCommodityGrid()

        CType(flxProduction.Cols(menmColsProduction.intCommodityId), C1.Win.C1FlexGrid.Column).DataMap _
            = mgrGXCommodities.GetCommoditiesAsListDic()

        GetExpenses()
        FillExpenseGrid()

        GetProduction()
        FillProductionGrid()

        EnableExpense()
    End Sub

    Private Sub frmCommodityDetailEdit_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The tip matches the tab that EnableMode left showing.
        If mdicExpense.Count > 0 Then
            mgrGXTip.Show(utlMsgBase.Tips.TipCommodityDetailEditExpense, "")
        Else
            mgrGXTip.Show(utlMsgBase.Tips.TipCommodityDetailEditProduction, "")
        End If

        If flxCommodities.agxRowCount > 0 Then
            flxCommodities.Focus()
            ' Puts the cursor on the percent column of the first commodity row, ready for entry.
            flxCommodities.Select(flxCommodities.agxFirstRow, 2)
        End If
    End Sub
End Class
