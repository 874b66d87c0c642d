' Extends the C1FlexGrid control with named cell styles, typed column creation, edit validation
' and dirty tracking for forms that use IAEInputControl. agxInitializeGrid must run first, because
' it registers one style per meStyle name. agxAddCol, agxSetCellStyle and the edit handlers later
' look styles up by that name. Edits pass through SetupEditor, StartEdit and ValidateEdit, which
' use per-column lengths and bounds kept in sorted lists keyed by column index. An optional filter
' box hides rows by setting their display height to zero, and an optional check column turns mouse
' presses into row selection, keeping highlight styles in step with the checks.
Option Strict On
Option Explicit On

Imports C1.Win.C1FlexGrid
Imports AECommon.utlCommon
Imports C1.Win.C1Input
Imports AECommon.constClient
Imports System.Drawing.Printing

Friend Class agxFlexGrid
    Implements IAEInputControl

    ''' <summary>
    ''' Each member's ToString name is also the name of a grid style registered in
    ''' agxInitializeGrid, so renaming a member renames its style. The Click and MouseMove handlers
    ''' treat any column style name containing "iHyperlink" as a link, so a new member whose name
    ''' contains that text becomes clickable.
    ''' </summary>
    Public Enum meStyle
        iInteger

        iIntegerReadOnly

        iString

        iStringBold

        iStringReadOnly

        iStringReadOnlyCentre

        iStringReadOnlyBold

        iStringReadOnlyDimmed

        iPercent

        iPercentReadOnly

        iPercentReadOnlyBold

        iPercentEnterprise

        iPercentCommodity

        iPercentDeduction

        iDate

        iDateTime

        iDateTimeReadOnly

        iDateReadOnly

        iDateReadOnlyCentre

        iCurrency

        iCurrencyNegative

        iCurrencyNegativeBrackets

        iCurrencyReadOnly

        iCurrencyReadOnlyBold

        iCurrencyBlankZero

        iHyperlink

        iHyperlinkEllipses

        iHyperlinkCentre

        iArray

        iPayrollRate

        iQuantity

        iQuantityReadOnly

        iCommodityId

        iNumericReadOnly

        iCheckBoxReadOnly

        iCheckBox

        iNumberofCopies

        iGreenPlusButton

        iRedCrossButton

        iPencilButton

        iNotesButtonReadOnly

        iImageButtonReadOnly

        iCurrencyAlt

        iCurrencyReadOnlyAlt

        iQuantityAlt

        iQuantityReadOnlyAlt

        iInError
    End Enum

    ''' <summary>
    ''' Button columns hold one of these values in each cell. The column's ImageMap turns that value
    ''' into the image drawn, and the mouse enter, leave and up handlers move cells between Normal,
    ''' Hover and Click.
    ''' </summary>
    Public Enum meGridButtonStates
        Normal

        Disabled

        Hover

        Click
    End Enum


    ''' <summary>
    ''' These agx properties pass straight through to base grid properties, giving the designer a
    ''' default value for each.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)>
    Public Property agxEnabled As Boolean
        Get
            Return Me.Enabled
        End Get
        Set(value As Boolean)
            Me.Enabled = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)>
    Public Property agxExtendLastCol As Boolean
        Get
            Return Me.ExtendLastCol
        End Get
        Set(value As Boolean)
            Me.ExtendLastCol = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)>
    Public Property agxAllowSorting As AllowSortingEnum
        Get
            Return AllowSorting
        End Get
        Set(value As AllowSortingEnum)
            AllowSorting = value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(False)>
    Public Property agxSelectionMode As SelectionModeEnum
        Get
            Return Me.SelectionMode
        End Get
        Set(value As SelectionModeEnum)
            Me.SelectionMode = value
        End Set
    End Property

    ''' <summary>
    ''' Maximum text length per column index. It is filled by the agxAddCol overload that takes a
    ''' length and applied to text or combo editors in SetupEditor.
    ''' </summary>
    Private msrtMaxLength As New SortedList(Of Integer, Integer)
    ''' <summary>
    ''' Lower and upper bounds per column index, set together by the agxAddCol overload that takes
    ''' bounds. ValidateEdit uses them only when both lists hold the column, and then in place of
    ''' any style-based range.
    ''' </summary>
    Private msrtLowerBound As New SortedList(Of Integer, Decimal)
    Private msrtUpperBound As New SortedList(Of Integer, Decimal)
    ''' <summary>
    ''' One numeric editor per grid. It is hidden at initialisation and handed to the grid by
    ''' StartEdit whenever the cell about to be edited already holds a Decimal.
    ''' </summary>
    Private ctlNumeric As New agxTextBoxNumeric
    ''' <summary>
    ''' Size captured in InitLayout, after the base layout has run.
    ''' </summary>
    Private mintStartHeight As Integer
    Private mintStartWidth As Integer
    ''' <summary>
    ''' Height given to header row 0 in agxInitializeGrid.
    ''' </summary>
    Private Const mcintRowHeight As Integer = 17
    Private ReadOnly mcobjNormalBackColor As System.Drawing.Color = Color.White
    Private ReadOnly mcobjNormalForeColor As System.Drawing.Color = Color.Black
    Private ReadOnly mcobjFixedBackColor As System.Drawing.Color = Color.LightSteelBlue
    ''' <summary>
    ''' ReadOnly field initialisers run in declaration order, so this copies the normal fore colour
    ''' already set to black.
    ''' </summary>
    Private ReadOnly mcobjFixedForeColor As System.Drawing.Color = mcobjNormalForeColor

    ''' <summary>
    ''' Index of the first data row, equal to the number of fixed rows; with one header row it is 1.
    ''' </summary>
    Public ReadOnly Property agxFirstRow As Integer
        Get
            Return Me.Rows.Fixed
        End Get
    End Property

    ''' <summary>
    ''' With no data rows this is Fixed - 1 (0 when one header row exists), so every loop from
    ''' agxFirstRow to agxLastRow runs zero times.
    ''' </summary>
    Public ReadOnly Property agxLastRow As Integer
        Get
            Return Me.Rows.Count - 1
        End Get
    End Property

    ''' <summary>
    ''' The values of one column over the data rows (agxFirstRow to agxLastRow), in row order.
    ''' </summary>
    Public Function ToList(Of T)(ByVal intCol As Integer) As List(Of T)
        ' Walks every data row whatever its display height, so rows hidden by Filter are included.
        ' Each cell goes through CType, so a cell value that cannot convert to T throws.
        Dim lst As New List(Of T)
        For intRow As Integer = agxFirstRow To agxLastRow
            lst.Add(CType(Me.Item(intRow, intCol), T))
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Counts data rows only: 5 rows with 1 fixed gives 4.
    ''' </summary>
    Public ReadOnly Property agxRowCount As Integer
        Get
            Return Me.Rows.Count - Me.Rows.Fixed
        End Get
    End Property


    ''' <summary>
    ''' Counts scrollable columns only, leaving out fixed columns.
    ''' </summary>
    Public ReadOnly Property agxColCount As Integer
        Get
            Return Me.Cols.Count - Me.Cols.Fixed
        End Get
    End Property

    ''' <summary>
    ''' agxMadeDirty fires on cell changes, editor text changes, and row additions or removals. The
    ''' remaining events relay base grid events under agx names, several of them with the row and
    ''' column worked out from a hit test.
    ''' </summary>
    Public Event agxMadeDirty() Implements IAEInputControl.agxMadeDirty
    Public Event agxCellChanged(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event agxCellChecked(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event agxCellCheckChanged(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event agxDeletePressed(ByVal sender As Object, ByVal e As EventArgs)
    Public Event agxClick(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event agxHyperlink(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event agxDoubleClick(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event agxSetupEditor(ByVal sender As Object, ByVal e As RowColEventArgs)
    Public Event agxAfterSort(ByVal sender As Object, ByVal e As SortColEventArgs)
    Public Event agxMouseMove(ByVal sender As Object, ByVal e As MouseHitEventArgs)

    Private Sub agxFlexGrid_AfterSort(sender As Object, e As SortColEventArgs) Handles Me.AfterSort

        RaiseEvent agxAfterSort(sender, e)

    End Sub

    ''' <summary>
    ''' Relays the change first and then marks the owner dirty.
    ''' </summary>
    Private Sub agxFlexGrid_CellChanged(ByVal sender As Object, ByVal e As RowColEventArgs) Handles Me.CellChanged

        RaiseEvent agxCellChanged(sender, e)
        RaiseEvent agxMadeDirty()

    End Sub

    Private Sub agxFlexGrid_CellChecked(ByVal sender As Object, ByVal e As RowColEventArgs) Handles Me.CellChecked

        RaiseEvent agxCellChecked(sender, e)

    End Sub

    ''' <summary>
    ''' Attached to the active editor in SetupEditor, so each keystroke marks the owner dirty before
    ''' the edit is committed.
    ''' </summary>
    Private Sub agxEditorTextChanged(ByVal sender As Object, ByVal e As EventArgs)

        RaiseEvent agxMadeDirty()

    End Sub

    Private Sub agxFlexGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click

        ' Treats the Click arguments as mouse arguments, and the hit test turns their coordinates
        ' into the row and column clicked.
        Dim objMouseEventArgs As MouseEventArgs = DirectCast(e, MouseEventArgs)
        Dim objHitTestInfo As C1.Win.C1FlexGrid.HitTestInfo = HitTest(objMouseEventArgs.X, objMouseEventArgs.Y)

        ' Only hits of type Cell raise events; clicks on any other hit type, such as empty area,
        ' are ignored.
        If objHitTestInfo.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
            RaiseEvent agxClick(sender, New RowColEventArgs(objHitTestInfo.Row, objHitTestInfo.Column))

            ' The link test reads the column style only, so a single cell styled as a hyperlink in
            ' another column raises no agxHyperlink. Contains matches iHyperlink,
            ' iHyperlinkEllipses and iHyperlinkCentre alike. agxClick is raised before
            ' agxHyperlink.
            If Cols(objHitTestInfo.Column).Style IsNot Nothing Then
                If Cols(objHitTestInfo.Column).Style.Name IsNot Nothing Then
                    If Cols(objHitTestInfo.Column).Style.Name.Contains(meStyle.iHyperlink.ToString) Then
                        RaiseEvent agxHyperlink(sender, New RowColEventArgs(objHitTestInfo.Row, objHitTestInfo.Column))

                    End If
                End If
            End If
        End If

    End Sub

    Private Sub agxFlexGrid_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DoubleClick

        ' Uses the same hit test as the click handler; double clicks outside cells raise nothing.
        Dim objMouseEventArgs As MouseEventArgs = DirectCast(e, MouseEventArgs)
        Dim objHitTestInfo As C1.Win.C1FlexGrid.HitTestInfo = HitTest(objMouseEventArgs.X, objMouseEventArgs.Y)

        If objHitTestInfo.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
            RaiseEvent agxDoubleClick(sender, New RowColEventArgs(objHitTestInfo.Row, objHitTestInfo.Column))
        End If

    End Sub

    Private Sub agxFlexGrid_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        ' The hit test is bundled with the mouse data so agxMouseMove listeners need not repeat
        ' it.
        Dim objMouseHitEventArgs As New MouseHitEventArgs(e, HitTest(e.X, e.Y))
        Dim objHitTestInfo As C1.Win.C1FlexGrid.HitTestInfo = objMouseHitEventArgs.HitTest

        ' Shows the hand cursor over cells whose column style name contains iHyperlink and the
        ' default cursor everywhere else. It uses the same column-only test as the click handler,
        ' so a null style or style name falls to the default cursor.
        If objHitTestInfo.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
            If Cols(objHitTestInfo.Column).Style IsNot Nothing Then
                If Cols(objHitTestInfo.Column).Style.Name IsNot Nothing Then
                    If Cols(objHitTestInfo.Column).Style.Name.Contains(meStyle.iHyperlink.ToString) Then
                        System.Windows.Forms.Cursor.Current = Cursors.Hand
                    Else
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                    End If
                Else
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                End If
            Else
                System.Windows.Forms.Cursor.Current = Cursors.Default
            End If
        Else
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If

        ' Raised on every move, whichever cursor was chosen.
        RaiseEvent agxMouseMove(sender, objMouseHitEventArgs)

    End Sub

    Private Sub agxFlexGrid_SetupEditor(ByVal sender As Object, ByVal e As RowColEventArgs) Handles Me.SetupEditor

        ' Editor is the control the grid picked for this cell; for Decimal cells StartEdit has
        ' already replaced it with the numeric box.
        Dim ctlEditor As System.Windows.Forms.Control = Editor
        Dim blnIsTextBox As Boolean
        Dim blnIsComboBox As Boolean

        ' Each flag is True, so comparing it with IsSubclassOf succeeds only when the editor's
        ' type derives from TextBox or from ComboBox; IsSubclassOf is False for the exact base
        ' type itself. Columns with no stored length skip this block.
        If msrtMaxLength.ContainsKey(e.Col) Then
            blnIsTextBox = True
            blnIsComboBox = True

            If blnIsTextBox = ctlEditor.GetType.IsSubclassOf(GetType(TextBox)) Then
                CType(ctlEditor, System.Windows.Forms.TextBox).MaxLength = msrtMaxLength.Item(e.Col)
            ElseIf blnIsComboBox = ctlEditor.GetType.IsSubclassOf(GetType(ComboBox)) Then
                CType(ctlEditor, System.Windows.Forms.ComboBox).MaxLength = msrtMaxLength.Item(e.Col)
                ' Combo editors with a stored length also get a drop-down as wide as the column on
                ' screen.
                CType(ctlEditor, System.Windows.Forms.ComboBox).DropDownWidth = Cols(e.Col).WidthDisplay
            End If

        End If

        ' combo boxes need their dropdown widths set properly
        Dim blnIsEditor As Boolean = True
        ' True when the editor derives from ComboBox and not from TextBox. This sets the drop-down
        ' width for every combo column, not only those with a stored length.
        If blnIsEditor <> ctlEditor.GetType.IsSubclassOf(GetType(TextBox)) AndAlso _
                blnIsEditor = ctlEditor.GetType.IsSubclassOf(GetType(ComboBox)) Then

            CType(ctlEditor, System.Windows.Forms.ComboBox).DropDownWidth = Cols(e.Col).WidthDisplay

        End If

        ' If the same editor control comes back for another cell, removing the handler before
        ' adding it keeps a single subscription. Each text change then raises agxMadeDirty once
        ' rather than once per earlier edit.
        RemoveHandler ctlEditor.TextChanged, AddressOf agxEditorTextChanged
        AddHandler ctlEditor.TextChanged, AddressOf agxEditorTextChanged

        If ctlEditor.GetType.IsSubclassOf(GetType(ComboBox)) Then
            ' Same remove-then-add pattern for the combo's selection change, which updates the
            ' peek text.
            RemoveHandler CType(ctlEditor, System.Windows.Forms.ComboBox).SelectedValueChanged, AddressOf agxEditorValueMemberChanged
            AddHandler CType(ctlEditor, System.Windows.Forms.ComboBox).SelectedValueChanged, AddressOf agxEditorValueMemberChanged
        End If

        ' Raised last, so listeners see the editor with its length, width and handlers already in
        ' place.
        RaiseEvent agxSetupEditor(sender, e)

    End Sub

    ''' <summary>
    ''' Returns the name of the most specific style set: the cell's own, else the column's, else the
    ''' row's, and an empty string when none is set. ValidateEdit resolves the style in the same
    ''' order.
    ''' </summary>
    Public Function agxGetCellStyle(ByVal intRow As Integer, ByVal intCol As Integer) As String

        If GetCellRange(intRow, intCol).Style IsNot Nothing Then
            Return GetCellRange(intRow, intCol).Style.Name
        ElseIf Cols(intCol).Style IsNot Nothing Then
            Return Cols(intCol).Style.Name
        ElseIf Rows(intRow).Style IsNot Nothing Then
            Return Rows(intRow).Style.Name
        End If

        Return String.Empty

    End Function

    Private Sub agxFlexGrid_ValidateEdit(ByVal sender As Object, ByVal e As ValidateEditEventArgs) Handles Me.ValidateEdit

        ' Starts as valid, so cells with neither stored bounds nor a ranged style name accept any
        ' text.
        Dim blnValid As Boolean = True

        ' Stored bounds win when both exist. A column present in only one of the two lists falls
        ' through to the style check.
        If msrtLowerBound.ContainsKey(e.Col) And msrtUpperBound.ContainsKey(e.Col) Then
            ' Example: for a column added with bounds 1 to 12, typing 13 shows the outside-limits
            ' message and fails; typing 12 passes.
            blnValid = agxValidateDecimalText(Editor.Text, msrtLowerBound.Item(e.Col), msrtUpperBound.Item(e.Col))

        Else
            Dim strStyleName As String = String.Empty

            If GetCellRange(e.Row, e.Col).Style IsNot Nothing Then
                strStyleName = GetCellRange(e.Row, e.Col).Style.Name

            ElseIf Cols(e.Col).Style IsNot Nothing Then
                strStyleName = Cols(e.Col).Style.Name

            ElseIf Rows(e.Row).Style IsNot Nothing Then
                strStyleName = Rows(e.Row).Style.Name

            End If

            ' Ranges by style: currency 0 to 99999999.99; signed and bracketed currency
            ' -99999999.99 to 99999999.99; quantity 0 to 99999999.999; enterprise percent 0.1 to
            ' 100, so 0 is rejected; commodity and deduction percent 0 to 100; copies 1 to 100.
            ' Other names, including iQuantityAlt and every read only style, get no range check.
            Select Case strStyleName
                Case meStyle.iCurrency.ToString
                    blnValid = agxValidateDecimalText(Editor.Text, 0D, 99999999.99D)

                Case meStyle.iCurrencyNegative.ToString
                    blnValid = agxValidateDecimalText(Editor.Text, -99999999.99D, 99999999.99D)

                Case meStyle.iCurrencyNegativeBrackets.ToString
                    blnValid = agxValidateDecimalText(Editor.Text, -99999999.99D, 99999999.99D)

                Case meStyle.iQuantity.ToString
                    blnValid = agxValidateDecimalText(Editor.Text, 0D, 99999999.999D)

                Case meStyle.iPercentEnterprise.ToString
                    blnValid = agxValidateDecimalText(Editor.Text, 0.1D, 100D)

                Case meStyle.iPercentCommodity.ToString
                    blnValid = agxValidateDecimalText(Editor.Text, 0D, 100D)

                Case meStyle.iPercentDeduction.ToString
                    blnValid = agxValidateDecimalText(Editor.Text, 0D, 100D)

                Case meStyle.iNumberofCopies.ToString
                    blnValid = agxValidateDecimalText(Editor.Text, 1D, 100D)

                Case meStyle.iCurrencyAlt.ToString
                    blnValid = agxValidateDecimalText(Editor.Text, 0D, 99999999.99D)

            End Select

        End If

        ' Cancelling rejects the edit so the text is not committed; any message has already been
        ' shown by the validator.
        e.Cancel = Not blnValid

    End Sub

    Private Sub agxListBox_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        ' With no data rows Delete is ignored; otherwise the listeners decide what to remove.
        If agxRowCount = 0 Then Exit Sub

        Select Case e.KeyCode
            Case Keys.Delete
                RaiseEvent agxDeletePressed(sender, e)

        End Select

    End Sub

    Public Sub agxSetRowCount(ByVal intRows As Integer)

        ' Takes a data row count and adds the fixed rows: 10 with one header row gives Count 11.
        ' Rows past the new count are dropped.
        Me.Rows.Count = intRows + Me.Rows.Fixed

    End Sub

    Public Sub agxSetFixedRows(ByVal intRows As Integer)

        ' Grows the row count first so there are enough rows to fix: asking for 2 fixed rows on a
        ' 1-row grid sets Count to 2, then Fixed to 2.
        If Me.Rows.Count < intRows Then
            Me.Rows.Count = intRows
        End If

        Me.Rows.Fixed = intRows

    End Sub

    ''' <summary>
    ''' Does nothing when there are no data rows; blnShow also scrolls the row to the top of the
    ''' view.
    ''' </summary>
    Public Sub agxSelect(ByVal intRow As Integer, ByVal intCol As Integer, Optional ByVal blnShow As Boolean = False)

        If agxRowCount = 0 Then Exit Sub

        Me.[Select](intRow, intCol)

        ' A row hidden by Filter has display height 0. A temporary row is added to read the
        ' default display height, the hidden row is given that height so the selection can be
        ' seen, and the temporary row is removed. Both steps raise agxMadeDirty.
        If Me.Rows(intRow).HeightDisplay = 0 Then
            agxAddRow()
            Me.Rows(intRow).HeightDisplay = Me.Rows(agxLastRow).HeightDisplay
            agxRemoveRow(agxLastRow)
        End If

        If blnShow Then
            TopRow = intRow
        End If

    End Sub

    Public Sub agxSort(ByVal intSortFlag As SortFlags, ByVal intCol As Integer)

        Me.Sort(intSortFlag, intCol)

    End Sub

    ''' <summary>
    ''' Sorts on each key from last to first, so the first column listed is sorted last. For columns
    ''' (2, 5) the grid is sorted on 5, then on 2.
    ''' </summary>
    Public Sub agxSortMulti(ByVal enmSortFlags As SortFlags, ByVal ParamArray intCols As Integer())

        If intCols.Length = 0 Then Exit Sub

        For intColCount As Integer = intCols.Length - 1 To 0 Step -1
            Me.Sort(enmSortFlags, intCols(intColCount))
        Next intColCount

        ' The sort glyph goes on the last column in the list, which is the one sorted first.
        If Me.ShowSortPosition <> ShowSortPositionEnum.None Then
            Me.ShowSortAt(enmSortFlags, intCols(intCols.Length - 1))
        End If

    End Sub

    ''' <summary>
    ''' Pair with agxRedrawOn. BeginUpdate suspends painting while many rows change, as Filter does.
    ''' </summary>
    Public Sub agxRedrawOff()

        Me.BeginUpdate()

    End Sub

    Public Sub agxRedrawOn()

        Me.EndUpdate()

    End Sub

    ''' <summary>
    ''' Appends one row at the end, raises agxMadeDirty and returns the new row's index.
    ''' </summary>
    Public Function agxAddRow() As Integer
        With Me.Rows
            .Count += 1
            RaiseEvent agxMadeDirty()
            Return agxLastRow
        End With
    End Function

    Public Sub agxRemoveRow(ByVal intRow As Integer)

        ' RemoveItem shifts later rows up by one, so callers looping over indexes must allow for
        ' it.
        Me.RemoveItem(intRow)

        RaiseEvent agxMadeDirty()

    End Sub

    ''' <summary>
    ''' All check changes made through code, agxSetCellCheck and HighlightRow pass through here. The
    ''' change event fires only when the state differs and the change is not None to Unchecked, so
    ''' giving a blank cell its first unchecked box is silent. None to Checked fires, Checked to
    ''' Unchecked fires, Unchecked to Unchecked does not.
    ''' </summary>
    Public Overrides Sub SetCellCheck(ByVal intRow As Integer, ByVal intCol As Integer, ByVal intCheck As CheckEnum)

        ' Read before the base call, which overwrites it.
        Dim intOldCheck As CheckEnum = Me.GetCellCheck(intRow, intCol)

        MyBase.SetCellCheck(intRow, intCol, intCheck)

        If intOldCheck <> intCheck And _
           (intOldCheck = CheckEnum.None And intCheck = CheckEnum.Unchecked) = False Then
            RaiseEvent agxCellCheckChanged(Me, New RowColEventArgs(intRow, intCol))
        End If

    End Sub

    Public Sub agxSetCellCheck(ByVal intRow As Integer, ByVal intCol As Integer, ByVal intCheck As CheckEnum)

        SetCellCheck(intRow, intCol, intCheck)

    End Sub

    Public Function agxGetCellCheck(ByVal intRow As Integer, ByVal intCol As Integer) As CheckEnum

        Return Me.GetCellCheck(intRow, intCol)

    End Function

    Public Sub agxSetKeyActionEnterOff()

        Me.KeyActionEnter = KeyActionEnum.None

    End Sub

    Public Sub agxSetKeyActionTabOff()

        Me.KeyActionTab = KeyActionEnum.None

    End Sub

    ''' <summary>
    ''' Lets the base layout run first, then records the size it produced.
    ''' </summary>
    Protected Overrides Sub InitLayout()

        MyBase.InitLayout()

        mintStartHeight = Me.Height
        mintStartWidth = Me.Width

    End Sub

    ''' <summary>
    ''' With no active editor nothing is pending and the commit succeeds; otherwise the result of
    ''' FinishEditing is passed back.
    ''' </summary>
    Public Function agxCommitChange() As Boolean Implements IAEInputControl.agxCommitChange

        If Editor Is Nothing Then
            Return True
        End If

        Return FinishEditing()

    End Function

    Public Sub agxClearRows()

        ' Keeps the header rows and drops every data row.
        Me.Rows.Count = Me.Rows.Fixed

    End Sub

    ''' <summary>
    ''' Resets the grid to one header row and no columns, then registers every named style. It must
    ''' run before agxAddCol, agxSetCellStyle or agxSetInError, which look styles up by name.
    ''' </summary>
    Public Sub agxInitializeGrid()

        ' The numeric editor starts hidden; StartEdit puts it to use by making it the grid editor.
        ctlNumeric.Visible = False

        AllowDragging = AllowDraggingEnum.None
        AllowEditing = True
        AllowResizing = AllowResizingEnum.Columns
        AllowSorting = AllowSortingEnum.SingleColumn
        AutoResize = False
        Me.BackColor = Color.White
        Me.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.Cols.Count = 0
        Me.Cols.Fixed = 0
        EditOptions = EditFlags.AutoSearch
        Me.ExtendLastCol = False
        FocusRect = FocusRectEnum.None
        Me.ForeColor = Color.Black
        ' Enter and Tab move across and out of the grid; agxSetKeyActionEnterOff and
        ' agxSetKeyActionTabOff switch these off.
        KeyActionEnter = KeyActionEnum.MoveAcrossOut
        KeyActionTab = KeyActionEnum.MoveAcrossOut
        ' One fixed row is the header; data rows come from agxSetRowCount or agxAddRow.
        Me.Rows.Count = 1
        Me.Rows.Fixed = 1
        ScrollBars = ScrollBars.Both
        SelectionMode = SelectionModeEnum.Cell
        ShowButtons = ShowButtonsEnum.WhenEditing
        ShowSortPosition = ShowSortPositionEnum.Both

        Styles(CellStyleEnum.EmptyArea).BackColor = Color.LightGray

        Styles(CellStyleEnum.Normal).BackColor = mcobjNormalBackColor
        Styles(CellStyleEnum.Normal).Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Styles(CellStyleEnum.Normal).ForeColor = mcobjNormalForeColor

        Styles(CellStyleEnum.Fixed).BackColor = mcobjFixedBackColor
        Styles(CellStyleEnum.Fixed).Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Styles(CellStyleEnum.Fixed).ForeColor = mcobjFixedForeColor
        Styles(CellStyleEnum.Fixed).TextAlign = TextAlignEnum.CenterCenter

        Styles(CellStyleEnum.Frozen).BackColor = mcobjNormalBackColor
        Styles(CellStyleEnum.Frozen).Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Styles(CellStyleEnum.Frozen).ForeColor = mcobjNormalForeColor

        ' 2025-07-28 I don't know if I've totally broken the input panel border but a
        ' grid with none, filled in with .image doesn't work. I'll just go with a sheet for
        ' this one :shrug:
        If mtxtFilterBox IsNot Nothing Then
            ' When agxSetFilter has already linked a filter box, the border is made to match the
            ' Light3D border that agxSetFilter sets.
            Me.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
        End If

        ' Set up styles for balance column. Due to OBQ and Cash Flow Projection taking up
        ' extra space to show thousands, millions etc the row height is reset here.
        Rows(0).Height = mcintRowHeight

        Dim objStyle As CellStyle

        ' Grand total and first-level subtotal rows share a light background and bold font.
        objStyle = Styles(CellStyleEnum.GrandTotal)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        objStyle.ForeColor = Drawing.Color.Black

        objStyle = Styles(CellStyleEnum.Subtotal0)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        objStyle.ForeColor = Drawing.Color.Black

        ' integer editable
        objStyle = Styles.Add(meStyle.iInteger.ToString)
        objStyle.DataType = GetType(Integer)
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        ' integer read only
        objStyle = Styles.Add(meStyle.iIntegerReadOnly.ToString)
        objStyle.DataType = GetType(Integer)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        ' string editable
        objStyle = Styles.Add(meStyle.iString.ToString)
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        objStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)

        ' string editable in bold
        objStyle = Styles.Add(meStyle.iStringBold.ToString)
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        objStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)

        ' string read only
        objStyle = Styles.Add(meStyle.iStringReadOnly.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        ' string read only dimmed
        objStyle = Styles.Add(meStyle.iStringReadOnlyDimmed.ToString)
        objStyle.BackColor = Drawing.Color.WhiteSmoke
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        ' string read only centre aligned
        objStyle = Styles.Add(meStyle.iStringReadOnlyCentre.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

        ' string read only in bold
        objStyle = Styles.Add(meStyle.iStringReadOnlyBold.ToString)
        objStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter

        ' percent 0 - 100 in 1 d.p.
        objStyle = Styles.Add(meStyle.iPercent.ToString)
        ' Format ##0.0 shows one decimal, so 12.34 shows as 12.3 and 100 as 100.0. The 0 to 100
        ' range is enforced in ValidateEdit, not by the style.
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##0.0"

        ' percent 0 - 100 in 1 d.p. read only
        objStyle = Styles.Add(meStyle.iPercentReadOnly.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##0.0"

        ' percent 0 - 100 in 1 d.p. read only in bold
        objStyle = Styles.Add(meStyle.iPercentReadOnlyBold.ToString)
        objStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##0.0"

        ' percent 0.1 - 100 in 1 d.p.
        objStyle = Styles.Add(meStyle.iPercentEnterprise.ToString)
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##0.0"

        ' percent 0.0 - 100 in 1 d.p.
        objStyle = Styles.Add(meStyle.iPercentCommodity.ToString)
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##0.0"

        ' percent 0.0 - 100 in 2 d.p.
        objStyle = Styles.Add(meStyle.iPercentDeduction.ToString)
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##0.00"

        ' date read only (culture controlled)
        objStyle = Styles.Add(meStyle.iDateReadOnly.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.DataType = GetType(Date)
        ' Format d is the current culture's short date pattern.
        objStyle.Format = "d"

        ' date read only (centre aligned culture controlled)
        objStyle = Styles.Add(meStyle.iDateReadOnlyCentre.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.DataType = GetType(Date)
        objStyle.Format = "d"
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

        ' date (culture controlled)
        objStyle = Styles.Add(meStyle.iDate.ToString)
        objStyle.DataType = GetType(Date)
        objStyle.Format = "d"

        ' date (culture controlled)
        objStyle = Styles.Add(meStyle.iDateTime.ToString)
        objStyle.DataType = GetType(Date)
        objStyle.Format = "d"

        ' date and time read only (culture controlled) (used for rent reviews)
        objStyle = Styles.Add(meStyle.iDateTimeReadOnly.ToString)
        objStyle.DataType = GetType(Date)
        ' Format g shows the culture's short date followed by its short time.
        objStyle.Format = "g"

        ' currency +ve
        objStyle = Styles.Add(meStyle.iCurrency.ToString)
        objStyle.DataType = GetType(Decimal)
        ' Groups digits in threes with two decimals, so 1234.5 shows as 1,234.50.
        objStyle.Format = "##,###,##0.00"

        ' currrency allowing negative
        objStyle = Styles.Add(meStyle.iCurrencyNegative.ToString)
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##,###,##0.00"

        objStyle = Styles.Add(meStyle.iCurrencyNegativeBrackets.ToString)
        objStyle.DataType = GetType(Decimal)
        ' The three sections cover positive, negative and zero values: -1234.5 shows as (1,234.50)
        ' and zero shows as 0.00.
        objStyle.Format = "##,###,##0.00;(##,###,##0.00);0.00"

        objStyle = Styles.Add(meStyle.iCurrencyBlankZero.ToString)
        objStyle.DataType = GetType(Decimal)
        ' The zero section # produces no text, so zero cells look blank while negatives still show
        ' in brackets.
        objStyle.Format = "##,###,##0.00;(##,###,##0.00);#"

        ' currency +ve  read only
        objStyle = Styles.Add(meStyle.iCurrencyReadOnly.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##,###,##0.00"

        ' currency +ve  read only (bold font)
        objStyle = Styles.Add(meStyle.iCurrencyReadOnlyBold.ToString)
        objStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##,###,##0.00"

        ' hyperlinks
        ' add hyperlink ellipses style for JE column
        ' add hyperlink centre style for Edit column on Scheduled transactions
        objStyle = Styles.Add(meStyle.iHyperlink.ToString)
        objStyle.DataType = GetType(String)
        objStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Underline)
        objStyle.ForeColor = Color.Blue

        objStyle = Styles.Add(meStyle.iHyperlinkEllipses.ToString)
        objStyle.DataType = GetType(String)
        objStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Underline)
        objStyle.ForeColor = Color.Blue
        ' EllipsisPath trims from the middle, so long values keep both their start and their end.
        objStyle.Trimming = StringTrimming.EllipsisPath

        objStyle = Styles.Add(meStyle.iHyperlinkCentre.ToString)
        objStyle.DataType = GetType(String)
        objStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Underline)
        objStyle.ForeColor = Color.Blue
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

        ' store an array list hidden in a row
        objStyle = Styles.Add(meStyle.iArray.ToString)
        objStyle.DataType = GetType(ArrayList)

        ' Payroll rates ($) entry
        objStyle = Styles.Add(meStyle.iPayrollRate.ToString)
        objStyle.DataType = GetType(Decimal)
        ' Four decimals, so 12.5 shows as 12.5000.
        objStyle.Format = "##,###,##0.0000"

        ' Quantity entry
        objStyle = Styles.Add(meStyle.iQuantity.ToString)
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##,###,##0.000"

        ' Quantity read only
        objStyle = Styles.Add(meStyle.iQuantityReadOnly.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##,###,##0.000"

        ' store an invisible CommodityId for a row
        objStyle = Styles.Add(meStyle.iCommodityId.ToString)
        objStyle.DataType = GetType(String)

        ' Generic Read only numeric (EX check box in grid)
        objStyle = Styles.Add(meStyle.iNumericReadOnly.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.DataType = GetType(Decimal)

        ' Generic Read only checkbox (not clickable but shows ticket in grid)
        objStyle = Styles.Add(meStyle.iCheckBoxReadOnly.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.DataType = GetType(Boolean)
        objStyle.ImageAlign = C1.Win.C1FlexGrid.ImageAlignEnum.CenterCenter

        ' Generic checkbox
        objStyle = Styles.Add(meStyle.iCheckBox.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.DataType = GetType(Boolean)
        objStyle.ImageAlign = C1.Win.C1FlexGrid.ImageAlignEnum.CenterCenter

        ' Remittance - Change number of copies
        objStyle = Styles.Add(meStyle.iNumberofCopies.ToString)
        objStyle.DataType = GetType(Integer)
        objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter

        ' Image button - green plus (in column)
        objStyle = Styles.Add(meStyle.iGreenPlusButton.ToString)
        ' Button styles drop all margins so the image fills the 20 pixel column width set in
        ' agxAddColButton.
        objStyle.Margins = New System.Drawing.Printing.Margins _
                (0, 0, 0, 0)

        ' Image button - red cross (in column)
        objStyle = Styles.Add(meStyle.iRedCrossButton.ToString)
        objStyle.Margins = New System.Drawing.Printing.Margins _
                (0, 0, 0, 0)

        ' Image button - pencil (in column)
        objStyle = Styles.Add(meStyle.iPencilButton.ToString)
        objStyle.Margins = New System.Drawing.Printing.Margins _
                (0, 0, 0, 0)

        ' Notes button (in grid, read only)
        objStyle = Styles.Add(meStyle.iNotesButtonReadOnly.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.Margins = New System.Drawing.Printing.Margins _
                (0, 0, 0, 0)

        ' Image button (in grid, read only)
        objStyle = Styles.Add(meStyle.iImageButtonReadOnly.ToString)
        objStyle.BackColor = Drawing.Color.GhostWhite
        objStyle.Margins = New System.Drawing.Printing.Margins _
                (0, 0, 0, 0)

        ' Alternate colours
        ' currency +ve
        objStyle = Styles.Add(meStyle.iCurrencyAlt.ToString)
        ' The alternate styles repeat the currency and quantity formats on a Gainsboro background.
        objStyle.BackColor = Drawing.Color.Gainsboro
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##,###,##0.00"

        ' currency +ve  read only
        objStyle = Styles.Add(meStyle.iCurrencyReadOnlyAlt.ToString)
        objStyle.BackColor = Drawing.Color.Gainsboro
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##,###,##0.00"

        ' quantity alt
        objStyle = Styles.Add(meStyle.iQuantityAlt.ToString)
        objStyle.BackColor = Drawing.Color.Gainsboro
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##,###,##0.000"

        ' quantity read only alt
        objStyle = Styles.Add(meStyle.iQuantityReadOnlyAlt.ToString)
        objStyle.BackColor = Drawing.Color.Gainsboro
        objStyle.DataType = GetType(Decimal)
        objStyle.Format = "##,###,##0.000"

        objStyle = Styles.Add(meStyle.iInError.ToString)
        ' Applied to single cells by agxSetInError; this style sets only the background colour.
        objStyle.BackColor = Drawing.Color.LightCoral

    End Sub

    ''' <summary>
    ''' Adds the column through the basic overload and stores inclusive bounds under its index.
    ''' ValidateEdit then checks edits against these bounds instead of the style's own range.
    ''' </summary>
    Public Function agxAddCol(ByVal intStyle As meStyle, ByVal strCaption As String, _
                              ByVal intWidth As Integer, ByVal blnVisible As Boolean, _
                              ByVal decLowerBound As Decimal, ByVal decUpperBound As Decimal) As Column

        Dim objColumn As Column = agxAddCol(intStyle, strCaption, intWidth, blnVisible)

        msrtLowerBound.Item(objColumn.Index) = decLowerBound
        msrtUpperBound.Item(objColumn.Index) = decUpperBound

        Return objColumn

    End Function

    ''' <summary>
    ''' Adds the column through the basic overload and stores the maximum text length that
    ''' SetupEditor applies to that column's text or combo editor.
    ''' </summary>
    Public Function agxAddCol(ByVal intStyle As meStyle, ByVal strCaption As String, _
                              ByVal intWidth As Integer, ByVal blnVisible As Boolean, _
                              ByVal intMaxLength As Integer) As Column

        Dim objColumn As Column = agxAddCol(intStyle, strCaption, intWidth, blnVisible)

        msrtMaxLength.Item(objColumn.Index) = intMaxLength

        Return objColumn

    End Function

    ''' <summary>
    ''' Appends a column and sets its caption, width and visibility, then applies the named style
    ''' and the editing permission. Styles are looked up by name, so agxInitializeGrid must already
    ''' have run.
    ''' </summary>
    Public Function agxAddCol(ByVal intStyle As meStyle, ByVal strCaption As String, _
                              ByVal intWidth As Integer, Optional ByVal blnVisible As Boolean = True) As Column

        Dim objColumn As Column = Me.Cols.Add

        objColumn.Caption = strCaption
        objColumn.Width = intWidth
        objColumn.Visible = blnVisible

        ' Members with no case here, such as iStringReadOnlyBold and iInError, leave the column's
        ' style and editing setting untouched.
        Select Case intStyle
            Case meStyle.iInteger
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iInteger.ToString)

            Case meStyle.iIntegerReadOnly
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iIntegerReadOnly.ToString)

            Case meStyle.iString
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iString.ToString)

            Case meStyle.iStringBold
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iStringBold.ToString)

            Case meStyle.iStringReadOnly
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iStringReadOnly.ToString)

            Case meStyle.iStringReadOnlyDimmed
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iStringReadOnlyDimmed.ToString)

            Case meStyle.iStringReadOnlyCentre
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iStringReadOnlyCentre.ToString)

            Case meStyle.iPercent
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iPercent.ToString)

            Case meStyle.iPercentReadOnly
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iPercentReadOnly.ToString)

            Case meStyle.iPercentReadOnlyBold
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iPercentReadOnlyBold.ToString)

            Case meStyle.iPercentEnterprise
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iPercentEnterprise.ToString)

            Case meStyle.iPercentCommodity
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iPercentCommodity.ToString)

            Case meStyle.iPercentDeduction
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iPercentDeduction.ToString)

            Case meStyle.iDate
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iDate.ToString)

            ' iDateTime columns are given the iDate style, so they show with the short date format
            ' d.
            Case meStyle.iDateTime
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iDate.ToString)

            Case meStyle.iDateTimeReadOnly
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iDateTimeReadOnly.ToString)

            Case meStyle.iDateReadOnly
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iDateReadOnly.ToString)

            Case meStyle.iDateReadOnlyCentre
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iDateReadOnlyCentre.ToString)

            Case meStyle.iCurrency
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iCurrency.ToString)

            Case meStyle.iCurrencyNegative
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iCurrencyNegative.ToString)

            Case meStyle.iCurrencyNegativeBrackets
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iCurrencyNegativeBrackets.ToString)

            Case meStyle.iCurrencyBlankZero
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iCurrencyBlankZero.ToString)

            Case meStyle.iCurrencyReadOnly
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iCurrencyReadOnly.ToString)

            Case meStyle.iCurrencyReadOnlyBold
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iCurrencyReadOnlyBold.ToString)

            Case meStyle.iHyperlink
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iHyperlink.ToString)

            Case meStyle.iHyperlinkEllipses
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iHyperlinkEllipses.ToString)

            Case meStyle.iHyperlinkCentre
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iHyperlinkCentre.ToString)

            Case meStyle.iArray
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iArray.ToString)

            Case meStyle.iPayrollRate
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iPayrollRate.ToString)

            Case meStyle.iCommodityId
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iCommodityId.ToString)

            Case meStyle.iQuantity
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iQuantity.ToString)

            Case meStyle.iQuantityReadOnly
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iQuantityReadOnly.ToString)

            Case meStyle.iNumericReadOnly
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iNumericReadOnly.ToString)

            Case meStyle.iCheckBoxReadOnly
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iCheckBoxReadOnly.ToString)

            Case meStyle.iCheckBox
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iCheckBox.ToString)

            Case meStyle.iNumberofCopies
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iNumberofCopies.ToString)

            ' agxAddColButton must run first, because it creates the ImageMap that the Add calls
            ' fill and turns editing off. Each button state value then maps to its own image.
            Case meStyle.iGreenPlusButton
                objColumn.Style = Styles.Item(meStyle.iGreenPlusButton.ToString)
                agxAddColButton(objColumn)

                objColumn.ImageMap.Add(meGridButtonStates.Normal, My.Resources.imgGridGreenPlus)
                objColumn.ImageMap.Add(meGridButtonStates.Disabled, My.Resources.imgGridGreenPlusDisabled)
                objColumn.ImageMap.Add(meGridButtonStates.Hover, My.Resources.imgGridGreenPlusHover)
                objColumn.ImageMap.Add(meGridButtonStates.Click, My.Resources.imgGridGreenPlusClick)

            Case meStyle.iRedCrossButton
                objColumn.Style = Styles.Item(meStyle.iRedCrossButton.ToString)
                agxAddColButton(objColumn)

                objColumn.ImageMap.Add(meGridButtonStates.Normal, My.Resources.imgGridRedCross)
                objColumn.ImageMap.Add(meGridButtonStates.Disabled, My.Resources.imgGridRedCrossDisabled)
                objColumn.ImageMap.Add(meGridButtonStates.Hover, My.Resources.imgGridRedCrossHover)
                objColumn.ImageMap.Add(meGridButtonStates.Click, My.Resources.imgGridRedCrossClick)

            Case meStyle.iPencilButton
                objColumn.Style = Styles.Item(meStyle.iPencilButton.ToString)
                agxAddColButton(objColumn)

                objColumn.ImageMap.Add(meGridButtonStates.Normal, My.Resources.imgGridPencil)
                objColumn.ImageMap.Add(meGridButtonStates.Disabled, My.Resources.imgGridPencilDisabled)
                objColumn.ImageMap.Add(meGridButtonStates.Hover, My.Resources.imgGridPencilHover)
                objColumn.ImageMap.Add(meGridButtonStates.Click, My.Resources.imgGridPencilClick)

            ' Read only image columns map only the Normal state and centre the image rather than
            ' stretching it. The hover and click handlers act only on the three button styles, so
            ' these cells keep their value.
            Case meStyle.iNotesButtonReadOnly
                objColumn.Style = Styles.Item(meStyle.iNotesButtonReadOnly.ToString)
                agxAddColButton(objColumn, False)

                objColumn.ImageMap.Add(meGridButtonStates.Normal, My.Resources.imgNotes)

            Case meStyle.iImageButtonReadOnly
                objColumn.Style = Styles.Item(meStyle.iImageButtonReadOnly.ToString)
                agxAddColButton(objColumn, False)

                objColumn.ImageMap.Add(meGridButtonStates.Normal, My.Resources.imgImage)

            Case meStyle.iCurrencyAlt
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iCurrencyAlt.ToString)

            Case meStyle.iCurrencyReadOnlyAlt
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iCurrencyReadOnlyAlt.ToString)

            Case meStyle.iQuantityAlt
                objColumn.AllowEditing = True
                objColumn.Style = Styles.Item(meStyle.iQuantityAlt.ToString)

            Case meStyle.iQuantityReadOnlyAlt
                objColumn.AllowEditing = False
                objColumn.Style = Styles.Item(meStyle.iQuantityReadOnlyAlt.ToString)


        End Select

        Return objColumn

    End Function

    ''' <summary>
    ''' Shared setup for image button columns: no editing, a fixed width of 20, image without text,
    ''' a fresh ImageMap, and stretched or centred images.
    ''' </summary>
    Private Sub agxAddColButton(ByVal col As Column, Optional ByVal blnStretch As Boolean = True)

        col.AllowEditing = False                        ' Column cannot be edited
        col.Width = 20                                  ' Hardcoded width
        col.ImageAndText = False                        ' Buttons should display images only, not the raw text
        col.ImageMap = New Hashtable                    'Contains the images to be displayed

        If blnStretch Then col.ImageAlign = ImageAlignEnum.Stretch Else col.ImageAlign = ImageAlignEnum.CenterCenter

    End Sub

    ''' <summary>
    ''' Applies a registered style to one cell; that cell style then takes precedence in
    ''' agxGetCellStyle and ValidateEdit.
    ''' </summary>
    Public Sub agxSetCellStyle(ByVal intRow As Integer, ByVal intCol As Integer, ByVal intStyle As meStyle)

        Me.SetCellStyle(intRow, intCol, Styles.Item(intStyle.ToString))

    End Sub

    ''' <summary>
    ''' Marks or clears an error on one cell by swapping that cell's own style.
    ''' </summary>
    Public Sub agxSetInError(ByVal intRow As Integer, ByVal intCol As Integer, _
                             ByVal blnInError As Boolean)

        If blnInError Then
            ' set a beep if we have not set the style before for this cell
            If GetCellStyle(intRow, intCol) Is Nothing Then
                ' Beeps only while the cell has no style of its own, so a cell already in error,
                ' or carrying any other cell style, stays silent.
                Beep()
            End If

            ' The style is named by string, so agxInitializeGrid must have registered iInError.
            SetCellStyle(intRow, intCol, meStyle.iInError.ToString)

        Else

            ' if we have set an error style for this cell then remove it
            If GetCellStyle(intRow, intCol) IsNot Nothing Then
                ' Clearing removes whatever style the cell holds, not only the error style, and
                ' the cell falls back to its column or row style.
                SetCellStyle(intRow, intCol, "")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Hides both the focus rectangle and the selection highlight; row styles set by highlighting
    ''' mode are unaffected.
    ''' </summary>
    Public Sub agxSelectionOff()

        Me.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never

    End Sub

    Public Function agxOpenInExcel() As Boolean

        ' Returns whatever the shared save routine reports.
        Return utlCmn.SaveGridToExcel(Me)

    End Function

    ''' <summary>
    ''' Same check with the error message shown on failure.
    ''' </summary>
    Public Function agxValidateDecimalText(ByVal strValue As String, ByVal decLower As Decimal, _
                                           ByVal decUpper As Decimal) As Boolean

        Return agxValidateDecimalText(strValue, decLower, decUpper, True)

    End Function

    ''' <summary>
    ''' Checks that the text parses and lies in the inclusive range decLower to decUpper, showing a
    ''' message on failure when bMsgDisplay is set. Text with a bracket is parsed allowing only
    ''' parentheses, a decimal point and thousands separators. As a result "(250.00)" parses as
    ''' -250, while a minus sign or surrounding spaces alongside a bracket fail to parse.
    ''' </summary>
    Public Function agxValidateDecimalText(ByVal strValue As String, ByVal decLower As Decimal, _
                                           ByVal decUpper As Decimal, ByVal bMsgDisplay As Boolean) As Boolean

        ' Reject the value if the text box is empty or just contains "-" or "."
        If strValue = "-" Or strValue = "-." Or strValue = "." Or strValue = String.Empty Then
            ' A bare sign, a point or empty text fails here without any message, before parsing is
            ' tried.
            Return False
        End If

        ' Test the validity of the text entered.
        Try
            ' Option to allow brackets as negative indicators
            Dim decTemp As Decimal

            ' Allow decimals, abd thousand seperators
            If InStr(strValue, "(") > 0 Or InStr(strValue, ")") > 0 Then
                ' Allow parentheses (round brackets) to denote negative amounts
                decTemp = Decimal.Parse(strValue, Globalization.NumberStyles.AllowParentheses Or Globalization.NumberStyles.AllowDecimalPoint Or Globalization.NumberStyles.AllowThousands)
            Else
                ' Default parsing uses the current culture and allows a sign, separators and
                ' surrounding spaces, so "1,234.5" and "-7" both parse under an English culture.
                decTemp = Decimal.Parse(strValue)
            End If

            ' Bounds are inclusive: with 0 to 100, both 0 and 100 pass and 100.01 fails.
            If decTemp < decLower Or decTemp > decUpper Then
                If bMsgDisplay Then
                    utlMsg.ShowErrorMessage(utlMsgBase.Application.NumberOutsideLimits, decLower.ToString, decUpper.ToString)
                End If
                Return False
            End If

        Catch ex As Exception
            ' Any parse failure, including a value too large for Decimal, is reported as not a
            ' number.
            If bMsgDisplay Then
                utlMsg.ShowErrorMessage(utlMsgBase.Application.NotANumber, "", "")
            End If
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Chooses the editor before editing starts. A cell already holding a Decimal is edited in the
    ''' numeric text box, while empty cells and other types keep the grid's own editor.
    ''' </summary>
    Private Sub agxFlexGrid_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles Me.StartEdit

        Dim blnIsNumber As Boolean = True
        Dim objcell As CellRange = Me.GetCellRange(e.Row, e.Col)

        ' only set it up using agxtextboxnumeric if the data type is a value type, not a string
        If objcell.Data IsNot Nothing Then
            ' blnIsNumber is True, so this is simply the type test compared with True.
            If blnIsNumber = objcell.Data.[GetType]().Equals(GetType([Decimal])) Then
                Me.Editor = ctlNumeric
            End If
        End If

    End Sub

    ''' <summary>
    ''' Asc gives 32 for a space, which equals Keys.Space. SendKeys.Send queues F4, so it arrives
    ''' after this handler returns.
    ''' </summary>
    Private Sub agxFlexGrid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' If the key is SPACEBAR.

        If Asc(e.KeyChar) = Keys.Space Then
            ' Simulate F4 to activate the drop-down.
            System.Windows.Forms.SendKeys.Send("{F4}")
        End If

    End Sub

    Private Sub agxFlexGrid_KeyPressEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyPressEditEventArgs) Handles Me.KeyPressEdit

        ' We allow SPACEBAR to expand the box when using a combobox, but this was 
        ' doing so when using a DATEPICKER as well. 
        ' If the key is SPACEBAR and type is a combobox but it is not already expanded.
        If Asc(e.KeyChar) = Keys.Space Then
            ' The space is not marked handled, so it still reaches the editor, and F4 is queued
            ' only for a combo that is still closed.
            If Me.Editor.GetType.IsSubclassOf(GetType(System.Windows.Forms.ComboBox)) Then
                If CType(Me.Editor, System.Windows.Forms.ComboBox).DroppedDown = False Then
                    ' Simulate F4 to activate the drop-down.
                    System.Windows.Forms.SendKeys.Send("{F4}")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' On moving to a cell in a column with a DataMap, copies the mapped display text for the
    ''' stored key to glbSettings.GridPeek. Each &amp; is doubled so it is shown literally rather
    ''' than read as a mnemonic prefix.
    ''' </summary>
    Private Sub agxFlexGrid_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles Me.AfterRowColChange

        ' Row or Col is -1 when nothing is selected.
        If Not (Me.Row < 0 Or Me.Col < 0) Then
            If Not Me.Item(Me.Row, Me.Col) Is Nothing Then
                If Not Me.Cols(Me.Col).DataMap Is Nothing Then
                    glbSettings.GridPeek.Text = Replace(CStr(Me.Cols(Me.Col).DataMap(Me.Item(Me.Row, Me.Col))), "&", "&&")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' A combo selection change sends the selected item's text to the same peek display, with the
    ''' same &amp; doubling.
    ''' </summary>
    Private Sub agxEditorValueMemberChanged(ByVal sender As Object, ByVal e As EventArgs)

        glbSettings.GridPeek.Text = Replace(CStr(CType(sender, ComboBox).SelectedItem), "&", "&&")

    End Sub

#Region "Filter Code"

    ''' <summary>
    ''' Raised at the end of each Filter pass, after painting is switched back on.
    ''' </summary>
    Public Event agxAfterFilter()

    ' Filter variables
    Private mlblFilterLabel As GARDENIA.AELabel
    ''' <summary>
    ''' Remains Nothing until agxSetFilter links a box, and agxInitializeGrid checks it to choose
    ''' the border.
    ''' </summary>
    Private mtxtFilterBox As GARDENIA.AEFilterBox
    ''' <summary>
    ''' Column whose text is searched anywhere and whose check box keeps a row visible; set by
    ''' agxSetFilter.
    ''' </summary>
    Private mintFilterColAnywhere As Integer
    ''' <summary>
    ''' Column holding |-separated words matched by prefix; -1 means there is none.
    ''' </summary>
    Private mintFilterColBeginning As Integer
    ''' <summary>
    ''' Number of rows left visible by the last Filter pass, read through agxGetFilterRows.
    ''' </summary>
    Private mintFilterRows As Integer

    ''' <summary>
    ''' Links an external label and filter box to this grid. From then on each text change in the
    ''' box refilters the rows, and navigation keys pressed in the box are passed to the grid.
    ''' agxClearFilter and agxApplyFilter rely on this having run.
    ''' </summary>
    Public Sub agxSetFilter(ByRef lblFilterLabel As GARDENIA.AELabel, _
                            ByRef txtFilter As GARDENIA.AEFilterBox, _
                            ByVal intFilterColAnywhere As Integer, _
                            Optional ByVal intFilterColBeginning As Integer = -1)

        txtFilter.AESetup()

        ' set up filter variables
        mlblFilterLabel = lblFilterLabel
        mtxtFilterBox = txtFilter
        mintFilterColAnywhere = intFilterColAnywhere
        mintFilterColBeginning = intFilterColBeginning

        ' The label text comes from the message table with a colon added.
        mlblFilterLabel.Text = utlMsg.GetStringAddColon(utlMsgBase.agxFlexGrid.lblFilter, "")

        ' makes box look like it has no border and goes with this filter
        Me.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D

        ' hooks into the filter
        AddHandler mtxtFilterBox.TextChanged, AddressOf Filter_TextChanged
        AddHandler mtxtFilterBox.KeyDown, AddressOf Filter_KeyDown

    End Sub

    Private Sub Filter_TextChanged(ByVal sender As Object, _
                                   ByVal e As System.EventArgs)

        Filter()

    End Sub

    ''' <summary>
    ''' Moves the grid's current row while focus stays in the filter box. Home and End are passed
    ''' only when Control alone is held. Left and Right have empty cases, so they keep moving the
    ''' caret in the box. Exceptions from forwarding are swallowed.
    ''' </summary>
    Private Sub Filter_KeyDown(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.KeyEventArgs)

        Try
            Select Case e.KeyCode
                Case Keys.Enter
                    ApplySpecialKey("{ENTER}", e)

                Case Keys.Up
                    ApplySpecialKey("{UP}", e)

                Case Keys.Down
                    ApplySpecialKey("{DOWN}", e)

                Case Keys.PageUp
                    ApplySpecialKey("{PGUP}", e)

                Case Keys.PageDown
                    ApplySpecialKey("{PGDN}", e)

                Case Keys.Home
                    If e.Modifiers = Keys.Control Then
                        ApplySpecialKey("^{HOME}", e)
                    End If

                Case Keys.End
                    If e.Modifiers = Keys.Control Then
                        ApplySpecialKey("^{END}", e)
                    End If

                Case Keys.Left

                Case Keys.Right

            End Select

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Remembers the box's caret and selection, gives the grid focus and sends it the key, then
    ''' returns focus and restores the selection so typing continues where it left off. Handled
    ''' stops the box from acting on the key as well.
    ''' </summary>
    Private Sub ApplySpecialKey(ByVal strKey As String, ByRef e As System.Windows.Forms.KeyEventArgs)

        Dim intStart As Integer = mtxtFilterBox.SelectionStart
        Dim intLen As Integer = mtxtFilterBox.SelectionLength
        e.Handled = True

        Me.Focus()
        ' SendWait, not Send, makes the grid handle the key before focus moves back to the box.
        Windows.Forms.SendKeys.SendWait(strKey)
        mtxtFilterBox.Focus()

        mtxtFilterBox.SelectionStart = intStart
        mtxtFilterBox.SelectionLength = intLen

    End Sub

    Public Sub agxClearFilter()

        ' Emptying the box raises the TextChanged hook added in agxSetFilter, which refilters the
        ' rows.
        mtxtFilterBox.Text = String.Empty

    End Sub

    Public Sub agxApplyFilter()

        ' Refilters without any text change, for example after rows have been added or edited.
        Filter()

    End Sub

    Public Function agxIsIncludedInFilter(ByVal intRow As Integer) As Boolean

        ' Rows hidden by Filter have display height 0; visible rows hold -1 or an actual height.
        Return Rows(intRow).HeightDisplay <> 0

    End Function

    ''' <summary>
    ''' Walks every data row with painting suspended: matches are shown at default height (-1),
    ''' others are hidden at 0, visible rows are counted and the first is selected. Example: with
    ''' data rows 1 to 5 where only rows 2 and 4 match, the count is 2, rows 1, 3 and 5 are hidden
    ''' and row 2 is selected.
    ''' </summary>
    Private Sub Filter()

        Dim intTopRow As Integer = -1

        agxRedrawOff()

        mintFilterRows = 0

        For intRowCount As Integer = agxFirstRow To agxLastRow
            If IsInFilter(intRowCount) Then

                ' set to autosize (this could be called various different ways.
                Rows(intRowCount).HeightDisplay = -1
                mintFilterRows += 1

                If intTopRow = -1 Then intTopRow = intRowCount

            Else
                Rows(intRowCount).HeightDisplay = 0

            End If
        Next intRowCount

        ' When nothing matches, the selection stays where it was.
        If intTopRow <> -1 Then agxSelect(intTopRow, 0)

        agxRedrawOn()

        RaiseEvent agxAfterFilter()

    End Sub

    ''' <summary>
    ''' A row passes if its check box in the anywhere column is checked, if that column's
    ''' lower-cased text contains the box's AEValue, or if any word in the beginning column starts
    ''' with AEValue. The checks run in that order and stop at the first match.
    ''' </summary>
    Private Function IsInFilter(ByVal intRow As Integer) As Boolean

        ' checked selected by default - do this first for performance
        If agxGetCellCheck(intRow, mintFilterColAnywhere) = CheckEnum.Checked Then
            Return True
        End If

        ' find the filter anywhere matching. its lowercase allows us only to search on upper case parameters but user assumed case insensitive
        If LCase(Convert.ToString(Me.Item(intRow, mintFilterColAnywhere))).Contains(mtxtFilterBox.AEValue) Then
            ' Only the cell text is lower-cased, so letters in AEValue can match only when they
            ' are lowercase.
            Return True
        End If

        ' if we have a filter column for beginning of words, then check that too
        If mintFilterColBeginning <> -1 Then
            Dim arrVals As New List(Of String)

            ' split this to see if any of the words start with the search string
            arrVals = Me.Item(intRow, mintFilterColBeginning).ToString.Split("|"c).ToList

            ' Each |-separated word is tested with StartsWith with no lower-casing, so "Red|Wheat"
            ' matches Whe but not whe.
            If arrVals.Find(Function(x) x.StartsWith(mtxtFilterBox.AEValue)) IsNot Nothing Then
                Return True
            End If

        End If

        ' not in filter
        Return False

    End Function

    ''' <summary>
    ''' Zero until the first Filter pass.
    ''' </summary>
    Public Function agxGetFilterRows() As Integer

        Return mintFilterRows

    End Function

#End Region


#Region "Multiselect and Highlight Code"

    ''' <summary>
    ''' -1 means highlighting is off. agxTurnOnHighlighting sets the check column, and
    ''' BeforeMouseDown acts only once it is set.
    ''' </summary>
    Private mintCheckColumn As Integer = -1

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Button highlighting() Code"

    ''' <summary>
    ''' In data rows, a button cell changes from Normal to Hover as the mouse enters. CInt of an
    ''' empty cell gives 0, which is Normal, so a blank button cell also turns to Hover.
    ''' </summary>
    Private Sub flxMain_MouseEnterCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles Me.MouseEnterCell


        If e.Row < agxFirstRow Then Exit Sub

        Dim strStyleName As String = Cols(e.Col).Style.Name

        Select Case strStyleName
            Case meStyle.iGreenPlusButton.ToString, meStyle.iRedCrossButton.ToString, meStyle.iPencilButton.ToString
                If CInt(Item(e.Row, e.Col)) = meGridButtonStates.Normal Then Item(e.Row, e.Col) = meGridButtonStates.Hover

        End Select


    End Sub

    ''' <summary>
    ''' Leaving a button cell returns Hover or Click to Normal, so a press dragged off the cell is
    ''' not left drawn as pressed.
    ''' </summary>
    Private Sub flxMain_MouseLeaveCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles Me.MouseLeaveCell

        If e.Row < agxFirstRow Then Exit Sub

        Dim strStyleName As String = Cols(e.Col).Style.Name

        Select Case strStyleName
            Case meStyle.iGreenPlusButton.ToString, meStyle.iRedCrossButton.ToString, meStyle.iPencilButton.ToString
                If CInt(Item(e.Row, e.Col)) = meGridButtonStates.Hover Or CInt(Item(e.Row, e.Col)) = meGridButtonStates.Click Then Item(e.Row, e.Col) = meGridButtonStates.Normal

        End Select

    End Sub

    ''' <summary>
    ''' Uses the grid's current Row and Col rather than the mouse position. Releasing the mouse
    ''' turns a Click state back into Hover.
    ''' </summary>
    Private Sub flxMain_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp

        If Row < agxFirstRow Then Exit Sub

        Dim strStyleName As String = Cols(Col).Style.Name

        Select Case strStyleName
            Case meStyle.iGreenPlusButton.ToString, meStyle.iRedCrossButton.ToString, meStyle.iPencilButton.ToString
                If CInt(Item(Row, Col)) = meGridButtonStates.Click Then Item(Row, Col) = meGridButtonStates.Hover

        End Select


    End Sub


#End Region

#Region "MultiSelect-Highlight Code"

    ''' <summary>
    ''' Optional select-all button; WithEvents lets btnSelectAll_Click follow whichever button
    ''' agxTurnOnHighlighting assigns.
    ''' </summary>
    Private WithEvents mbtnSelectAll As GARDENIA.AEButton
    ''' <summary>
    ''' Names of the highlighted and plain row styles, which agxTurnOnHighlighting registers.
    ''' </summary>
    Private Const mstrSelectedStyle As String = "SELECTED"
    Private Const mstrUnSelectedStyle As String = "UNSELECTED"

    Private Sub btnSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mbtnSelectAll.Click

        agxSelectAllToggle()

    End Sub

    ''' <summary>
    ''' Stores the button whose clicks call agxSelectAllToggle, then turns highlighting on.
    ''' </summary>
    Public Sub agxTurnOnHighlighting(ByVal btn As GARDENIA.AEButton, _
                                     ByVal intCheckColumn As Integer)

        mbtnSelectAll = btn

        agxTurnOnHighlighting(intCheckColumn)

    End Sub

    ''' <summary>
    ''' Turns a check column into a row selection marker. It adds the two row styles and colours
    ''' every data row across all columns from its current check. Later changes go through
    ''' SetRowSelection, so colour and check stay matched.
    ''' </summary>
    Public Sub agxTurnOnHighlighting(ByVal intCheckColumn As Integer)

        mintCheckColumn = intCheckColumn

        ' add styles
        Styles.Add(mstrSelectedStyle).BackColor = Color.LightBlue
        Styles.Add(mstrUnSelectedStyle).BackColor = Color.GhostWhite

        ' set background colours
        Dim objRange As C1.Win.C1FlexGrid.CellRange

        For intIndex As Integer = agxFirstRow To agxLastRow
            objRange = GetCellRange(intIndex, 0, intIndex, Cols.Count - 1)

            If (agxGetCellCheck(intIndex, mintCheckColumn) = CheckEnum.Checked) Then
                objRange.Style = Styles.Item(mstrSelectedStyle)
            Else
                objRange.Style = Styles.Item(mstrUnSelectedStyle)
            End If

        Next intIndex

    End Sub

    ''' <summary>
    ''' Checked selects every data row and any other value deselects them all. Each row goes through
    ''' HighlightRow, so agxCellCheckChanged fires for every row whose check changes.
    ''' </summary>
    Public Sub agxSelectAll(ByVal intCheck As CheckEnum)

        For intIndex As Integer = agxFirstRow To agxLastRow

            If intCheck = CheckEnum.Checked Then
                SetRowSelection(intIndex, "SELECT")
            Else
                SetRowSelection(intIndex, "DESELECT")
            End If

        Next intIndex

    End Sub

    ''' <summary>
    ''' Static keeps the next action between calls. A row with no check box (None) counts as neither
    ''' checked nor unchecked.
    ''' </summary>
    Public Sub agxSelectAllToggle()

        Static blnNextIsSelectAll As Boolean = True

        ' set to false unless all checks are checked
        Dim blnAllSelected As Boolean = True

        ' set to false unless all checks are unchecked
        Dim blnNothingSelected As Boolean = True

        For intIndex As Integer = agxFirstRow To agxLastRow
            ' all rows not checked?
            If agxGetCellCheck(intIndex, mintCheckColumn) = CheckEnum.Unchecked Then
                blnAllSelected = False
            End If

            ' all rows checked?
            If agxGetCellCheck(intIndex, mintCheckColumn) = CheckEnum.Checked Then
                blnNothingSelected = False
            End If
        Next intIndex

        ' everything checked, so deselect all
        If blnAllSelected Then
            ' With some but not all rows checked, neither flag holds and the stored choice
            ' decides. It starts True, so with 6 of 9 checked the first press selects all 9. The
            ' next press finds all 9 checked and deselects them.
            blnNextIsSelectAll = False
        End If

        ' nothing checked, so select all
        If blnNothingSelected Then
            ' With no data rows both flags stay True and this later assignment wins, although the
            ' loop below then changes nothing.
            blnNextIsSelectAll = True
        End If

        ' select all because there is deliberately lack of symmetry (select all six of nine selected, select all nine of nine selected, DESELECT all nine there Is not a select All state when all nine of nine are deselected)
        For intIndex As Integer = agxFirstRow To agxLastRow
            If blnNextIsSelectAll Then
                SetRowSelection(intIndex, "SELECT")
            Else
                SetRowSelection(intIndex, "DESELECT")
            End If
        Next intIndex

        ' next time select all or deselect all?
        blnNextIsSelectAll = Not blnNextIsSelectAll

    End Sub

    ''' <summary>
    ''' Once highlighting is on, a press on a data row toggles that row and is cancelled, so the
    ''' grid does no selecting or editing of its own for that press. Presses with MouseRow below
    ''' Fixed, headers and -1 included, are left to the grid.
    ''' </summary>
    Private Sub Me_BeforeMouseDown(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles Me.BeforeMouseDown

        If mintCheckColumn = -1 Then Exit Sub

        If Me.MouseRow < Rows.Fixed Then Exit Sub

        SetRowSelection(Me.MouseRow)

        ' no further processing
        e.Cancel = True

    End Sub

    ' all other ways to set highlighting should get routed through here so the check and highlight are always in step
    Private Sub SetRowSelection(ByVal intRow As Integer, Optional ByVal strValue As String = "")

        ' highlight now if we don't have a value (i.e. toggle mode) and it is currently unchecked or if forced select
        If strValue = "SELECT" Or (strValue = String.Empty And agxGetCellCheck(intRow, mintCheckColumn) = CheckEnum.Unchecked) Then
            ' strValue is "SELECT", "DESELECT" or empty for toggle. In toggle mode an unchecked
            ' row is selected, while a checked row, or one with no check box (None), is
            ' deselected.
            HighlightRow(intRow, True)

        Else
            ' must be either forced deselct or toggle mode with it already checked
            HighlightRow(intRow, False)

        End If

        ' if we didn't force a value and single clicked, then select for keyboard buttons to work
        If strValue = String.Empty Then
            ' Only mouse toggles move the cursor to the row's first column and take focus, so
            ' keyboard actions apply to the row just clicked; bulk selection leaves the cursor
            ' alone.
            Me.[Select](intRow, 0)

            ' used to be give focus but did this elsewhere (if this was able to work properly)
            Focus()

        End If

    End Sub

    ''' <summary>
    ''' Sets the check and the whole-row style together. The check goes through SetCellCheck, so
    ''' agxCellCheckChanged is raised when the state changes.
    ''' </summary>
    Private Sub HighlightRow(ByVal intRow As Integer, ByVal blnSelected As Boolean)

        ' The range runs from column 0 to the last column, fixed columns included.
        Dim objRange As C1.Win.C1FlexGrid.CellRange = GetCellRange(intRow, 0, intRow, Cols.Count - 1)

        If blnSelected Then
            agxSetCellCheck(intRow, mintCheckColumn, CheckEnum.Checked)
            objRange.Style = Styles.Item(mstrSelectedStyle)

        Else
            agxSetCellCheck(intRow, mintCheckColumn, CheckEnum.Unchecked)
            objRange.Style = Styles.Item(mstrUnSelectedStyle)

        End If

    End Sub

#End Region

#End Region


End Class
