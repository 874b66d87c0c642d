' Lists posted transactions in a read-only grid and lets the user view, quick-edit, fully edit,
' reverse or report on them. The type combo picks the query: a recent count, an audit-number
' range, or a date range by screen or by transaction type. GetData loads the list, a dictionary
' keyed by TransactionID and the receipt image names, and FillGrid writes the rows and re-applies
' the last sort and the text filter. InitializeForm sets criteria before setting mblnLoaded,
' because RefreshGrid and Enable do nothing until that flag is True. Observer messages rebuild the
' grid unless an edit is in progress, and the handler added in Register is removed when the form
' closes.
Option Strict On
Imports C1.Win.C1FlexGrid
Imports GARDENIA
Imports AECommon
Imports AECommon.Utilities
Imports System.ComponentModel
Imports Utilities = AECommon.Utilities
Partial Friend Class frmGXTransactionHistory
    Inherits frmBase
    Implements IAEForm

#Region " Member Variables "
    ''' <summary>
    ''' Result of the last query in GetData, in the order returned; FillGrid writes item n to grid
    ''' row n + 1 before sorting.
    ''' </summary>
    Private mlstTransactions As List(Of clsGXTransactions)
    ''' <summary>
    ''' Built from mlstTransactions by TransactionID, so ToDictionary throws if the query returns
    ''' two transactions with the same ID; ShowImage uses it to get the transaction behind the
    ''' selected row.
    ''' </summary>
    Private mdicTransactions As Dictionary(Of String, clsGXTransactions)
    ''' <summary>
    ''' Receipt image file names; a row gets an image button only when the name from
    ''' GetReceiptImageFileName for its transaction is in this list.
    ''' </summary>
    Private mlstReceiptImageFileList As List(Of String)
    ''' <summary>
    ''' Sort order last chosen in BeforeSort; FillGrid re-applies it after every reload and
    ''' GenerateReport passes it to the report.
    ''' </summary>
    Private menmLastSortType As SortFlags
    ''' <summary>
    ''' Displayed column index of the last user sort; for the date column this is TransactionDate,
    ''' not the hidden sort column, so the sort glyph and the report field name use the visible
    ''' column.
    ''' </summary>
    Private mintLastSortCol As Integer
    ''' <summary>
    ''' Gate for RefreshGrid and Enable, set only once InitializeForm has set up combos, defaults
    ''' and criteria, so control events raised during setup do not query with half-set criteria.
    ''' </summary>
    Private mblnLoaded As Boolean
    ''' <summary>
    ''' Highest audit number issued so far (next number minus one); it is the upper bound of both
    ''' transaction-number inputs and the default for the maximum.
    ''' </summary>
    Private mintTransNoMax As Integer
    ''' <summary>
    ''' True while Edit or QuickEdit is running so observer refreshes raised by that edit are
    ''' ignored; both methods clear it and refresh the grid themselves afterwards.
    ''' </summary>
    Private mblnEditModeNoRefresh As Boolean = False
    ''' <summary>
    ''' Declared WithEvents only so its Unloading event can clear the reference.
    ''' </summary>
    Private WithEvents mrptv As frmReportViewer
#End Region

    ''' <summary>
    ''' Grid column indexes; they must match the order of the agxAddCol calls in FormatGrid, since
    ''' each call appends the next column.
    ''' </summary>
    Public Enum menmCols
        TransactionID = 0
        AuditNumber = 1
        Reversable = 2
        TransactionType = 3
        TransactionDateSort = 4
        SearchString = 5
        TransactionDate = 6
        TransactionTypeText = 7
        Reference = 8
        Description = 9
        Amount = 10
        Notes = 11
        NotesTip = 12
        Image = 13
    End Enum
    ''' <summary>
    ''' One tooltip shared by the whole grid; MouseMove swaps its text as the pointer moves over
    ''' note cells.
    ''' </summary>
    Private mtipGrid As New ToolTip

    ''' <summary>
    ''' The order is required: the filter, masks, combos, defaults and criteria panels must exist
    ''' before mblnLoaded is set, and mblnLoaded must be True before RefreshGrid or it returns
    ''' without loading; any exception is recorded in glbError and False is returned.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try

            AESetupBase(Me)
            ' Ties the filter text box to the hidden SearchString column, so typed text matches
            ' against the joined row text built in FillGrid.
            cflxMain.agxSetFilter(lblFilter, txtFilter, menmCols.SearchString, -1)
            MaskSetTransNo()
            LoadCombos()
            SetDefaults()
            EnableCriteria()
            mblnLoaded = True
            FormatGrid()
            RefreshGrid()
            Enable()
            Register()
            AESetupResize()

        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function
    Private Sub frmGXTransactionHistory_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If txtFilter.CanFocus Then txtFilter.Focus()
    End Sub

#Region "Set Up Form"

    ''' <summary>
    ''' Types "P" and "R" may be searched across historical fiscal years as well; all other types
    ''' are limited to the regular fiscal-year range.
    ''' </summary>
    Private Sub MaskSetDates()
        If cboTransType.AEValue = "P" Or cboTransType.AEValue = "R" Then
            txtMinDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscalIncludeHistorical)
            txtMaxDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscalIncludeHistorical)
        Else
            txtMinDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
            txtMaxDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
        End If
    End Sub

    Private Sub MaskSetTransNo()
        ' For example, if the next audit number is 1201, both inputs are bounded by 1200; this is
        ' called again after every edit, reversal or observer refresh so the bound follows newly
        ' issued numbers.
        mintTransNoMax = mgrGXTransactions.GetNextAuditNumber() - 1
        utlC1.NumberFmt(ctxtTransNoMin, 5, 0, 1, mintTransNoMax)
        utlC1.NumberFmt(ctxtTransNoMax, 5, 0, 1, mintTransNoMax)
    End Sub

    Private Sub LoadCombos()
        cboTransType.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.TransactionHistory), True)

        Dim lst As New List(Of AEListItemInteger)
        lst.AddRange({New AEListItemInteger(1), _
                      New AEListItemInteger(5), _
                      New AEListItemInteger(10), _
                      New AEListItemInteger(15), _
                      New AEListItemInteger(20), _
                      New AEListItemInteger(25), _
                      New AEListItemInteger(40), _
                      New AEListItemInteger(50), _
                      New AEListItemInteger(100)})
        ' Row limits offered for the "Recent" query, defaulting to 100.
        cboLimit.AESetup(lst, 100)
    End Sub

    Private Sub SetDefaults()

        ' Defaults show every audit number up to the newest, and the current fiscal year for the
        ' date criteria.
        ctxtTransNoMin.Value = 0
        ctxtTransNoMax.Value = mintTransNoMax
        txtMinDate.AEValue = mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearBegin
        txtMaxDate.AEValue = mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearEnd
    End Sub

    Private Sub FormatGrid()
        With cflxMain
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            .SelectionMode = SelectionModeEnum.Row

            ' Columns added with False are the hidden ones: key, reversable flag, type code, date
            ' sort key and search text.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)                          'Key
            .agxAddCol(agxFlexGrid.meStyle.iIntegerReadOnly, "#", 40, True)                         'audit number
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)                          'reversable
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)                          'transactiontype
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)                          'sort string
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)                          'search string
            ' Headers come from the message table so they follow the user's language.
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, utlMsg.GetString(806416381, "", "", ""), 80, True)     'transaction date
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(1712047273, "", "", ""), 130, True) 'transaction type
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-57083522, "", "", ""), 75, True)   'type
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-1367387509, "", "", ""), 253, True) 'description
            .agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(1280205125, "", "", ""), 100, True) 'Amount
            .agxAddCol(agxFlexGrid.meStyle.iNotesButtonReadOnly, "", 20, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 20, False) 'NotesTip
            .agxAddCol(agxFlexGrid.meStyle.iImageButtonReadOnly, "", 20, True) 'Image Name
        End With
        ' Sorting is intercepted in cflxMain_BeforeSort, which maps the date column to its hidden
        ' sort column.
        cflxMain.AllowSorting = AllowSortingEnum.MultiColumn
        cflxMain.AllowResizing = AllowResizingEnum.Columns
    End Sub

#End Region

#Region "Manage the flex grid"

    ''' <summary>
    ''' The combo value chooses the query; any value other than the named cases is passed on as a
    ''' transaction type code with the date range, so those values double as type codes.
    ''' </summary>
    Private Sub GetData()
        'get whatever data needs to be managed and stuffed into the flexgrid

        Select Case cboTransType.AEValue

            Case "Recent"
                mlstTransactions = mgrGXTransactions.GetTransactionsRecent(cboLimit.AEValue)

            Case "All"
                mlstTransactions = mgrGXTransactions.GetTransactionsByDate(txtMinDate.AEValue, txtMaxDate.AEValue)

            Case "Audit"
                mlstTransactions = mgrGXTransactions.GetTransactionsByAuditNumberRange(CInt(ctxtTransNoMin.Value), CInt(ctxtTransNoMax.Value))

            ' "GJ" and "PS" are queried by the screen that recorded them, not by transaction type.
            Case "GJ", "PS"
                mlstTransactions = mgrGXTransactions.GetTransactionsByScreenAndDate(cboTransType.AEValue, txtMinDate.AEValue, txtMaxDate.AEValue)

            Case Else
                mlstTransactions = mgrGXTransactions.GetTransactionsByTransactionType(cboTransType.AEValue, txtMinDate.AEValue, txtMaxDate.AEValue)

        End Select

        mdicTransactions = mlstTransactions.ToDictionary(Function(x) x.TransactionID)
        mlstReceiptImageFileList = mgrGXTransactions.GetReceiptImageFileList
    End Sub

    ''' <summary>
    ''' Rows.Count is reset to the header row first so no data from the previous load remains before
    ''' the grid is resized to one row per transaction.
    ''' </summary>
    Private Sub FillGrid()
        'fill the flexgrid from any lists, if necessary
        Dim x As clsGXTransactions
        Dim y As Integer

        cflxMain.Rows.Count = 1
        cflxMain.BeginUpdate()
        cflxMain.Rows.Count = mlstTransactions.Count + 1

        y = 1
        For Each x In mlstTransactions
            cflxMain(y, CInt(menmCols.TransactionID)) = x.TransactionID
            cflxMain(y, CInt(menmCols.AuditNumber)) = x.AuditNumber.ToString
            cflxMain(y, CInt(menmCols.TransactionType)) = x.TransactionType
            ' yyyyMMdd text sorts chronologically: within one year "0315" sorts before "1102",
            ' whereas the culture-formatted display date in the next column would not.
            cflxMain(y, CInt(menmCols.TransactionDateSort)) = Format(x.TransactionDate, "yyyyMMdd")
            cflxMain(y, CInt(menmCols.TransactionDate)) = Format(x.TransactionDate, "d")
            cflxMain(y, CInt(menmCols.TransactionTypeText)) = mgrGXStatic.StText(mgrGXStatic.genmSStatic.TransactionType, x.TransactionType)
            cflxMain(y, CInt(menmCols.Reference)) = x.Reference
            cflxMain(y, CInt(menmCols.Description)) = x.Description
            cflxMain(y, CInt(menmCols.Amount)) = x.Amount
            cflxMain(y, CInt(menmCols.NotesTip)) = x.NotesToolTip
            ' The notes button appears when either internal or external notes are non-empty.
            If x.InternalNotes <> String.Empty Or x.ExternalNotes <> String.Empty Then
                cflxMain(y, CInt(menmCols.Notes)) = agxFlexGrid.meGridButtonStates.Normal
            Else
                cflxMain(y, CInt(menmCols.Notes)) = Nothing
            End If
            If mlstReceiptImageFileList.Contains(mgrGXTransactions.GetReceiptImageFileName(x)) Then
                cflxMain(y, CInt(menmCols.Image)) = agxFlexGrid.meGridButtonStates.Normal
            Else
                cflxMain(y, CInt(menmCols.Image)) = Nothing
            End If
            ' The amount is added in two formats so the filter matches either style, e.g. 1234.5
            ' gives "1,234.50" and "1234.50".
            cflxMain(y, CInt(menmCols.SearchString)) = Join(New Object() {cflxMain(y, CInt(menmCols.AuditNumber)), cflxMain(y, CInt(menmCols.TransactionType)), cflxMain(y, CInt(menmCols.TransactionDate)), cflxMain(y, CInt(menmCols.TransactionTypeText)), cflxMain(y, CInt(menmCols.Reference)), cflxMain(y, CInt(menmCols.Description)), Format(x.Amount, "0,000.00"), Format(x.Amount, "0.00")}, "|")

            y += 1
        Next

        ' Orders rows by audit number descending first, then re-applies the user's last sort,
        ' sending the date column to its hidden sortable column as BeforeSort does.
        cflxMain.Sort(SortFlags.Descending, CInt(menmCols.AuditNumber))
        If mintLastSortCol = CInt(menmCols.TransactionDate) Then
            cflxMain.Sort(menmLastSortType, CInt(menmCols.TransactionDateSort))
        Else
            cflxMain.Sort(menmLastSortType, mintLastSortCol)
        End If
        ' The glyph is shown on mintLastSortCol, which for dates is the visible column rather than
        ' the hidden one.
        cflxMain.ShowSortAt(menmLastSortType, mintLastSortCol)

        ' The filter is re-applied because the rows were just rebuilt; EndUpdate is called after
        ' it.
        cflxMain.agxApplyFilter()
        cflxMain.EndUpdate()
    End Sub

    Private Sub Register()
        ' Paired with the RemoveHandler in BaseForm_Closing.
        AddHandler mgrGXObserver.GetObserver.Refresh, AddressOf RefreshData
    End Sub

    ''' <summary>
    ''' The sender carries the observer message itself; only recorded and reversed transactions
    ''' reload the grid and audit-number bounds.
    ''' </summary>
    Private Sub RefreshData(Sender As Object, Args As ObserverEventArgs)
        If mblnEditModeNoRefresh Then Exit Sub
        Select Case CType(Sender, mgrGXObserver.enmObserverMessages)
            Case mgrGXObserver.enmObserverMessages.iTransactionRecorded, _
                 mgrGXObserver.enmObserverMessages.iTransactionReversed
                RefreshGrid()
                MaskSetTransNo()
        End Select
    End Sub

    ''' <summary>
    ''' Restores a row position after reloading, clamped to the last row: if row 12 was selected and
    ''' the reload yields 10 data rows (Rows.Count 11), row 10 is selected.
    ''' </summary>
    Private Sub RefreshGrid(ByVal iSelectRow As Integer)
        If mblnLoaded Then
            RefreshGrid()
            If iSelectRow > cflxMain.Rows.Count - 1 Then
                cflxMain.Row = cflxMain.Rows.Count - 1
            Else
                cflxMain.Row = iSelectRow
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the selected row index, not the same transaction, across the reload; an exception
    ''' while setting the row is caught and ignored, leaving the grid's own selection.
    ''' </summary>
    Private Sub RefreshGrid()
        If mblnLoaded = True Then
            Dim iSelectRow As Integer

            iSelectRow = cflxMain.Row
            GetData()
            FillGrid()
            Enable()

            Try
                ' A stored row of -2 selects the first row when the grid has rows.
                If iSelectRow = -2 Then
                    If cflxMain.agxRowCount > 0 Then cflxMain.Row = cflxMain.agxFirstRow
                Else
                    cflxMain.Row = iSelectRow
                End If
            Catch ex As Exception

            End Try

        End If
    End Sub

#End Region

#Region "Control Events"

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Edit()
    End Sub

    Private Sub btnReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverse.Click
        Reverse()

        ' Runs after Reverse whether or not a reversal happened.
        MaskSetTransNo()
    End Sub

    Private Sub cflxMain_agxAfterFilter() Handles cflxMain.agxAfterFilter
        Enable()
    End Sub

    ''' <summary>
    ''' On the image column only a row with an image button opens the image, and other rows do
    ''' nothing; a double-click on any other column of a data row opens the full edit.
    ''' </summary>
    Private Sub cflxMain_DoubleClick(sender As Object, e As EventArgs) Handles cflxMain.DoubleClick
        If cflxMain.Rows.Count > 1 And cflxMain.Row > 0 Then
            If cflxMain.Col = CInt(menmCols.Image) Then
                If cflxMain(cflxMain.Row, CInt(menmCols.Image)) IsNot Nothing Then
                    If CInt(cflxMain(cflxMain.Row, CInt(menmCols.Image))) = agxFlexGrid.meGridButtonStates.Normal Then
                        ShowImage()
                        Exit Sub
                    End If
                End If
            Else
                Edit()
            End If
        End If
    End Sub

    Private Sub btnQuickEdit_Click(sender As Object, e As EventArgs) Handles btnQuickEdit.Click
        QuickEdit()
    End Sub

    ''' <summary>
    ''' Row actions need both a row that passes the filter and a selected data row; the report needs
    ''' only rows that pass the filter.
    ''' </summary>
    Private Sub Enable()
        If mblnLoaded Then
            If cflxMain.agxGetFilterRows >= 1 Then
                If cflxMain.Row > 0 Then
                    btnEdit.Enabled = True
                    btnQuickEdit.Enabled = True
                    btnReverse.Enabled = True
                    btnView.Enabled = True
                Else
                    btnEdit.Enabled = False
                    btnQuickEdit.Enabled = False
                    btnReverse.Enabled = False
                    btnView.Enabled = False
                End If
                btnReport.Enabled = True
            Else
                btnEdit.Enabled = False
                btnQuickEdit.Enabled = False
                btnReverse.Enabled = False
                btnView.Enabled = False
                btnReport.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnView_Click(sender As Object, e As EventArgs) Handles btnView.Click
        View()
    End Sub

    ''' <summary>
    ''' Opens the quick-edit dialog for the selected transaction with True, where QuickEdit passes
    ''' False.
    ''' </summary>
    Private Sub View()
        Dim dlgEdit As New frmGXTransactionEditQuick

        dlgEdit.ShowDialog(CStr(cflxMain(cflxMain.Row, CInt(menmCols.TransactionID))), True)
    End Sub

    ''' <summary>
    ''' The refresh suppression flag is cleared on both paths; on success the grid and audit-number
    ''' bounds are reloaded, and on failure any recorded error is shown.
    ''' </summary>
    Private Sub Edit()
        mblnEditModeNoRefresh = True
        glbError.ClearError()
        Dim strTransKey As String = CStr(cflxMain(cflxMain.Row, CInt(menmCols.TransactionID)))

        If mgrGXTransactions.EditTransaction(strTransKey) Then
            mblnEditModeNoRefresh = False
            RefreshGrid()
            MaskSetTransNo()
        Else
            mblnEditModeNoRefresh = False
            If glbError.HasError Then glbError.ShowError()
            Exit Sub
        End If

    End Sub

    Private Sub ShowImage()
        Dim strTransKey As String = CStr(cflxMain(cflxMain.Row, CInt(menmCols.TransactionID)))

        ' Looks up the transaction in mdicTransactions, which was built from the same list as the
        ' grid rows, to get the image path; a failed open shows the recorded error.
        If Not utlGXLocal.ShowImageInWindows(mgrGXTransactions.GetReceiptImagePathAndFileName(mdicTransactions(strTransKey))) Then
            glbError.ShowError()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' CanEditQuick is checked before the dialog opens; after the dialog closes the grid is
    ''' reloaded whatever the user did.
    ''' </summary>
    Private Sub QuickEdit()
        mblnEditModeNoRefresh = True
        Dim strTransKey As String = CStr(cflxMain(cflxMain.Row, CInt(menmCols.TransactionID)))

        If Not mgrGXTransactions.CanEditQuick(strTransKey) Then
            mblnEditModeNoRefresh = False
            glbError.ShowError()
            Exit Sub
        End If

        Dim dlgEdit As New frmGXTransactionEditQuick
        dlgEdit.ShowDialog(strTransKey, False)
        mblnEditModeNoRefresh = False
        RefreshGrid()
        MaskSetTransNo()
    End Sub

    ''' <summary>
    ''' Shows the reverse tip, checks that reversal is allowed, asks for confirmation, then reverses
    ''' and reloads while keeping the same row position.
    ''' </summary>
    Private Sub Reverse()

        Dim strTransKey As String = CStr(cflxMain(cflxMain.Row, CInt(menmCols.TransactionID)))

        mgrGXTip.Show(utlMsgBase.Tips.TipReverseTransactions, "N")

        glbError.ClearError()

        If Not mgrGXTransactions.CanReverseTransaction(strTransKey, False) Then
            glbError.ShowError()
            Exit Sub
        End If

        Dim trantoreverse As clsGXTransactions
        trantoreverse = mgrGXTransactions.GetByKey(strTransKey)

        'Cannot reverse opening balance on the audit history screen
        '(Opening balance cannot be reversed on transaction history screen )
        If trantoreverse.IsOpeningBalance And (trantoreverse.TransactionType = "R" Or trantoreverse.TransactionType = "P") Then
            If utlMsg.ShowConfirmation(-621826717) <> DialogResult.Yes Then Exit Sub
            'not Opening balance
        Else
            If utlMsg.ShowConfirmation(467139783) <> DialogResult.Yes Then Exit Sub
        End If

        glbError.ClearError()

        If Not mgrGXTransactions.ReverseTansaction(strTransKey, False) Then
            glbError.ShowError()
            Exit Sub
        Else
            RefreshGrid(cflxMain.Row)

            MaskSetTransNo()
        End If
    End Sub

    Private Sub BaseForm_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        RemoveHandler mgrGXObserver.GetObserver.Refresh, AddressOf RefreshData
    End Sub

    ''' <summary>
    ''' Any change to either date bound reloads the grid.
    ''' </summary>
    Private Sub Dates_AEModified(sender As Object, e As System.EventArgs) Handles txtMinDate.AEModified, txtMaxDate.AEModified
        RefreshGrid()
    End Sub

    Private Sub cflxMain_AfterRowColChange(sender As Object, e As RangeEventArgs) Handles cflxMain.AfterRowColChange
        Enable()
    End Sub

    ''' <summary>
    ''' Dates are sorted through the hidden yyyyMMdd column and e.Cancel stops the grid from sorting
    ''' the displayed text; other columns are sorted here and marked handled; both paths record the
    ''' sort for FillGrid and the report.
    ''' </summary>
    Private Sub cflxMain_BeforeSort(sender As Object, e As SortColEventArgs) Handles cflxMain.BeforeSort
        If e.Col = CInt(menmCols.TransactionDate) Then
            cflxMain.Sort(e.Order, CInt(menmCols.TransactionDateSort))
            cflxMain.ShowSortAt(e.Order, CInt(menmCols.TransactionDate))
            menmLastSortType = e.Order
            mintLastSortCol = CInt(menmCols.TransactionDate)
            e.Cancel = True
        Else
            cflxMain.Sort(e.Order, e.Col)
            menmLastSortType = e.Order
            mintLastSortCol = e.Col
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' MaskSetDates runs first so the date inputs take the range for the new type before the
    ''' criteria panels change and the grid reloads.
    ''' </summary>
    Private Sub cboTransType_AEModified(sender As Object, e As System.EventArgs) Handles cboTransType.AEModified
        MaskSetDates()
        EnableCriteria()
        RefreshGrid()
    End Sub

    Private Sub cboLimit_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboLimit.AEModified
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' Shows only the criteria GetData uses for the chosen type: the row limit for "Recent", the
    ''' audit range for "Audit", and dates for all others.
    ''' </summary>
    Private Sub EnableCriteria()
        Select Case cboTransType.AEValue

            Case "Recent"
                flwLimit.Visible = True
                flwAudit.Visible = False
                flwDates.Visible = False

            Case "Audit"
                flwLimit.Visible = False
                flwAudit.Visible = True
                flwDates.Visible = False

            Case Else
                flwLimit.Visible = False
                flwAudit.Visible = False
                flwDates.Visible = True
        End Select
    End Sub

    Private Sub btnReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReport.Click
        GenerateReport()
    End Sub

    Private Sub mrptv_Unloading() Handles mrptv.Unloading
        mrptv = Nothing

    End Sub

    ''' <summary>
    ''' Sends the audit numbers of rows passing the filter, in current grid order, plus the sort
    ''' field and direction to the report dialog; the viewer is shown only when it has content, and
    ''' the Finally block resets the culture on every path.
    ''' </summary>
    Private Sub GenerateReport()
        Dim lstAudit As New List(Of Integer)
        Dim strSortBys As String = ""
        Dim oRptDlg As frmTransactionRptDlg
        Dim i As Integer

        Try
            cflxMain.agxApplyFilter()
            For i = 1 To cflxMain.Rows.Count - 1
                If cflxMain.agxIsIncludedInFilter(i) Then
                    lstAudit.Add(CInt(cflxMain(i, CInt(menmCols.AuditNumber))))
                End If
            Next
            strSortBys = GetSortByFieldName()

            oRptDlg = New frmTransactionRptDlg()
            oRptDlg.ShowReportQuiet(lstAudit, strSortBys, menmLastSortType)
            If oRptDlg.ReportViewer IsNot Nothing Then
                If Not oRptDlg.ReportViewer.HasContent Then
                    Exit Sub
                End If
                oRptDlg.ReportViewer.Show()
            End If

        Catch ex As Exception
            glbError.SetError(ex)
            glbError.ShowError()
        Finally
            glbCulture.SetCultureNormal()
        End Try
    End Sub

    ''' <summary>
    ''' Maps the last sorted column to its enum name for the report; columns without a case,
    ''' including the notes and image columns, give an empty string.
    ''' </summary>
    Private Function GetSortByFieldName() As String
        Select Case mintLastSortCol
            Case CInt(menmCols.TransactionDate)
                Return frmGXTransactionHistory.menmCols.TransactionDate.ToString
            Case CInt(menmCols.AuditNumber)
                Return frmGXTransactionHistory.menmCols.AuditNumber.ToString
            Case CInt(menmCols.TransactionType)
                Return frmGXTransactionHistory.menmCols.TransactionType.ToString
            Case CInt(menmCols.Reference)
                Return frmGXTransactionHistory.menmCols.Reference.ToString
            Case CInt(menmCols.Description)
                Return frmGXTransactionHistory.menmCols.Description.ToString
            Case CInt(menmCols.Amount)
                Return frmGXTransactionHistory.menmCols.Amount.ToString
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Acts only once the input has left edit mode; if reading its value fails, a validation
    ''' message is shown and the value is set to the maximum of its first validation interval, then
    ''' the grid is reloaded.
    ''' </summary>
    Private Sub ctxtTransNo_ValueChanged(sender As Object, e As EventArgs) Handles ctxtTransNoMin.ValueChanged, ctxtTransNoMax.ValueChanged
        Dim ctxtTransno As C1.Win.C1Input.C1NumericEdit = CType(sender, C1.Win.C1Input.C1NumericEdit)
        If Not ctxtTransno.EditMode Then
            Try
                Dim num As Integer = CInt(ctxtTransno.Value)
            Catch ex As Exception
                If TypeOf ex Is C1.Win.C1Input.ValidationException Then
                    MsgBox(ex.Message)
                End If
                ctxtTransno.Value = CDec(ctxtTransno.PostValidation.Intervals(0).MaxValue)
            End Try
            RefreshGrid()
        End If

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

    Private Sub cflxMain_MouseMove(sender As Object, e As MouseEventArgs) Handles cflxMain.MouseMove
        Dim tipText As String = ""
        ' Tooltip text is taken only over the notes column of a data row; elsewhere it is cleared.
        If cflxMain.MouseCol = CInt(menmCols.Notes) And cflxMain.MouseRow > 0 Then
            tipText = cflxMain(cflxMain.MouseRow, CInt(menmCols.NotesTip)).ToString
        End If
        ' The tooltip is set only when its text changes.
        If tipText <> mtipGrid.GetToolTip(cflxMain) Then
            mtipGrid.SetToolTip(cflxMain, tipText)
        End If
    End Sub

    ''' <summary>
    ''' The close button caption always comes from the message table; other captions are replaced
    ''' only when the language is not English.
    ''' </summary>
    Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) Handles Me.Load
        btnClose.Text = utlMsg.GetString(-78056245) ' "&Cancel"
        If prxLanguage.IsEnglish Then
            'skip, all controls are fixed at design time
        Else
            Text = "Modifier ou contrepasser une transaction"
            lblLimitTo.Text = "Nombre de transactions :"
            lblType.Text = "Type :"
            lblTo.Text = "À :"
            lblFrom.Text = "De :"
            lblTo2.Text = "À :"
            lblFrom2.Text = "De :"
            btnReport.Text = "A&perçu avant impression"
            btnReverse.Text = "&Contrepasser..."
            btnView.Text = "&Visualiser"
            btnEdit.Text = "&Modification entière..."
            btnQuickEdit.Text = "Modification &rapide..."
        End If
    End Sub
End Class
