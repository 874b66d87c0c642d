' A read-only DevExpress grid used as a picker over rows of AEListItemString items, which are
' located by a key column. AESetup must run first because it caches the main GridView that every
' other member uses. After that, columns are added, with the key column set through AEAddKeyColumn
' so that selection, scrolling and double-click lookups know which field holds the row id.
' Clicking toggles a row's selection, and the space bar also toggles it in multi mode. Double
' clicks and selection changes are re-raised as this control's own events. AEFilter stores text
' that the custom row filter matches against each item's Text.
Imports System.ComponentModel
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Utils
Imports System.Windows.Forms.Keys
Imports DevExpress.Data


<ToolboxItem(True)> Public Class AEPicker
    Inherits DevExpress.XtraGrid.GridControl

#Region "  **  Events  **  "

    Public Event AERowDoubleClicked(sender As Object, e As AEIDIndexEventArgs)
    Public Event AESelectionChanged(sender As Object, e As AEEventArgs)

#End Region

#Region "  **  Properties  **  "

    Public Enum menmButtonType
        [Select]
        Clear
    End Enum

    Public Enum menmColumnFormats
        Currency      ' only 2 decimals
        PlainText     ' no formatting
        Quantity      ' 3 decimals
    End Enum

#Region " Variables "

    ' Dataset Field that Grid is based upon and is always the unique key id
    Private mstrKeyColumn As String = ""
    Private mstrStatusColumn As String = ""
    ''' <summary>
    ''' Text that CustomRowFilter searches for inside each item's Text, ignoring case.
    ''' </summary>
    Private mstrFilter As String = ""

    ''' <summary>
    ''' Set by AESetup. Besides the grid options, it gates the space-bar toggle in KeyDown.
    ''' </summary>
    Private mblnAllowMulti As Boolean = False
    Private mblnHighlightDirty As Boolean = False

    ' status id, tooltip to be cached when Init() is called
    Private mdicStatusToolTips As New Dictionary(Of Integer, String)

    Private mlstEditableFields As New List(Of String)

#End Region

#End Region

    ''' <summary>
    ''' Declared WithEvents, so the Handles clauses below attach only when AESetup assigns the view.
    ''' Before that call, no grid events reach this class.
    ''' </summary>
    Private WithEvents mgrdView As GridView
    Private WithEvents mctlToolTips As ToolTipController

    Public Sub New()
        ' This call is required by the Windows.Forms Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Must be called before any other AE member, since they all dereference mgrdView. If MainView
    ''' is not a GridView, the CType fails. The options below set single-select defaults first; the
    ''' multi branch then overrides them. It always returns True.
    ''' </summary>
    Public Function AESetup(ByVal blnAllowMulti As Boolean) As Boolean

        mblnAllowMulti = blnAllowMulti

        mgrdView = CType(MainView, GridView)

        mgrdView.FocusRectStyle = DrawFocusRectStyle.None

        ' General grid
        With mgrdView
            .OptionsBehavior.Editable = False
            .OptionsBehavior.EditorShowMode = EditorShowMode.MouseDown

            ' No column dragging and dropping
            .OptionsCustomization.AllowColumnMoving = False
            ' Column header menu not active
            .OptionsCustomization.AllowFilter = False
            .OptionsMenu.EnableColumnMenu = False

            .OptionsSelection.EnableAppearanceFocusedCell = False
            ' Width of the checkbox column that CheckBoxRowSelect mode adds on the left.
            .OptionsSelection.CheckBoxSelectorColumnWidth = 35

            ' Don't allow multi-select via keyboard
            .OptionsSelection.MultiSelect = False
            ' Allow multi select through row clicking - checkboxes must be mode 2
            .OptionsSelection.MultiSelectMode = GridMultiSelectMode.CheckBoxRowSelect
            .OptionsSelection.ShowCheckBoxSelectorInColumnHeader = DefaultBoolean.True

            ' Show headers, no lines, no bottom stuff
            .OptionsView.ShowColumnHeaders = True
            .OptionsView.ShowHorizontalLines = DefaultBoolean.False
            .OptionsView.ShowIndicator = False
            .OptionsView.ShowGroupPanel = False
            .OptionsView.ShowVerticalLines = DefaultBoolean.False

            .RowHeight = 20

            ' Only in multi mode is the focus row drawn and highlighted and keyboard multi-select
            ' turned back on. Otherwise focus stays invisible, and only clicking changes the
            ' selection.
            If blnAllowMulti = True Then
                .FocusRectStyle = DrawFocusRectStyle.RowFocus

                ' Allow highlight selected rows.
                .OptionsSelection.EnableAppearanceFocusedRow = True

                ' Allow select multiple rows from keyboard.
                .OptionsSelection.MultiSelect = True
            End If

        End With

        Return True

    End Function

    ''' <summary>
    ''' The key column is added with width 0, so AddColumn gives it VisibleIndex -1: it stays bound
    ''' and readable by GetRowCellValue but is never shown. Calling this again points lookups at the
    ''' new field, but the earlier column remains in the grid.
    ''' </summary>
    Public Function AEAddKeyColumn(ByVal strFieldName As String) As GridColumn

        mstrKeyColumn = strFieldName
        Return AddColumn(strFieldName, "", 0)

    End Function

    ''' <summary>
    ''' A width of 0 hides the column twice over: AddColumn sets VisibleIndex to -1, and Visible is
    ''' also cleared here. This overload always formats the column as plain text.
    ''' </summary>
    Public Function AEAddColumn(ByVal strFieldName As String, ByVal strCaption As String, ByVal intWidth As Integer) As GridColumn

        Dim objColumn As GridColumn
        objColumn = AddColumn(strFieldName, strCaption, intWidth)

        If intWidth = 0 Then
            objColumn.Visible = False
        End If

        SetFormat(objColumn, menmColumnFormats.PlainText)

        Return objColumn

    End Function

    ''' <summary>
    ''' This overload does not clear Visible for a width of 0, but AddColumn's VisibleIndex of -1
    ''' still keeps such a column out of view.
    ''' </summary>
    Public Function AEAddColumn(ByVal strFieldName As String, ByVal strCaption As String, ByVal inWidth As Integer, ByVal intFormat As menmColumnFormats) As GridColumn

        Dim objColumn As GridColumn
        objColumn = AddColumn(strFieldName, strCaption, inWidth)
        SetFormat(objColumn, intFormat)

        Return objColumn

    End Function

    Public Function AEGetSelectedCount() As Integer
        Return mgrdView.SelectedRowsCount
    End Function

    ''' <summary>
    ''' Each selected row handle is mapped back to its bound object, in the order returned by
    ''' GetSelectedRows. The bound rows must be AEListItemString for the implicit conversion from
    ''' Object to succeed.
    ''' </summary>
    Public Function AEGetSelectedItems() As List(Of AEListItemString)

        Dim lstSelected As New List(Of AEListItemString)

        Dim aintRows() As Integer
        aintRows = mgrdView.GetSelectedRows()

        For Each intRow As Integer In aintRows
            lstSelected.Add(mgrdView.GetRow(intRow))
        Next

        Return lstSelected

    End Function

    ''' <summary>
    ''' The key column is only a guard here; the result is the data-source index of the first
    ''' selected handle. For example, if the selected handles are {4, 7} and handle 4 shows source
    ''' row 12, the method returns 12. When nothing is selected, the loop does not run and the
    ''' method returns -1.
    ''' </summary>
    Public Function AEGetSelectedIndex() As Integer

        ' return index of current focused row, so can do dataset.current(index).item
        If mstrKeyColumn = String.Empty Then
            MsgBox("Key column not set.")
            Return -1
        End If

        If mgrdView.SelectedRowsCount = -1 Then Return -1

        Dim aintRows() As Integer = mgrdView.GetSelectedRows()

        For Each intRow As Integer In aintRows
            Return mgrdView.GetDataSourceRowIndex(intRow)
        Next

        Return -1

    End Function

    Public Sub AERefreshEditor()
        mgrdView.RefreshEditor(True)
    End Sub

    Public Sub AERefreshDataSource()
        MyBase.RefreshDataSource()
    End Sub

    Public Sub AESelectItem(ByVal lstIDToSelect As String)
        AESelectItems(New List(Of String) From {lstIDToSelect})
    End Sub

    ''' <summary>
    ''' Walks data rows 0 to DataRowCount - 1 and compares each row's key cell text with the ids.
    ''' Rows that were already selected stay selected. In single-select mode, the loop stops at the
    ''' first match. For example, with ids {"3","9"} and rows keyed 1, 3, 9, multi mode selects rows
    ''' 1 and 2, while single mode selects only row 1.
    ''' </summary>
    Public Sub AESelectItems(ByVal lstIDsToSelect As List(Of String))

        For intRowCount As Integer = 0 To mgrdView.DataRowCount - 1

            Dim strRowID As String = mgrdView.GetRowCellValue(intRowCount, mstrKeyColumn).ToString

            If lstIDsToSelect.Contains(strRowID) Then

                mgrdView.SelectRow(intRowCount)

                If mgrdView.IsMultiSelect = False Then Exit For

            End If
        Next

    End Sub

    ''' <summary>
    ''' avoid jagged screen updates by using controlbox.beginupdate and controlbox.endupdate
    ''' </summary>
    ''' <param name="strIDToFind"></param>
    ''' <remarks></remarks>
    Public Sub AEMakeRowVisible(ByVal strIDToFind As String)

        ' Scrolls to the first row whose key text equals the id, without changing focus or
        ' selection. If no row matches, nothing happens.
        For intRowCount As Integer = 0 To mgrdView.DataRowCount - 1
            If mgrdView.GetRowCellValue(intRowCount, mstrKeyColumn).ToString = strIDToFind Then
                mgrdView.MakeRowVisible(intRowCount)
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Keys members are in scope through the Keys import, so Up, Down and the rest need no
    ''' qualifier. Any key other than these six is ignored.
    ''' </summary>
    Public Sub AENavigate(ByVal objKey As Keys)
        Select Case objKey
            Case Up
                mgrdView.MovePrev()
            Case Down
                mgrdView.MoveNext()
            Case PageUp
                mgrdView.MovePrevPage()
            Case PageDown
                mgrdView.MoveNextPage()
            Case Home
                mgrdView.MoveFirst()
            Case [End]
                mgrdView.MoveLast()
        End Select

    End Sub

    ''' <summary>
    ''' The new text takes effect only through the refresh, which runs CustomRowFilter again for
    ''' each source row.
    ''' </summary>
    Public Sub AEFilter(ByVal strFilter As String)

        mstrFilter = strFilter
        AERefreshDataSource()

    End Sub

    ''' <summary>
    ''' Returns one more than the highest VisibleIndex among the current columns, so each visible
    ''' column is appended at the right. Hidden columns hold -1, which never reaches the starting 0.
    ''' For example, visible indexes 0 and 1 plus a hidden -1 give 2.
    ''' </summary>
    Private Function GetNextColumnIndex() As Integer

        Dim intLargestIndex As Integer = 0
        For Each objColumn As GridColumn In mgrdView.Columns
            If objColumn.VisibleIndex >= intLargestIndex Then
                intLargestIndex = objColumn.VisibleIndex + 1
            End If
        Next

        Return intLargestIndex

    End Function

    Private Function AddColumn(ByVal strFieldName As String, ByVal strCaption As String, ByVal intWidth As Integer) As GridColumn

        ' don't know why, if no text then blank when printing
        If strCaption = "" Then
            strCaption = " "
        End If

        Dim objColumn As GridColumn = mgrdView.Columns.Add
        With objColumn

            ' Cell text is drawn one font step larger than the grid default, and headers are
            ' centred and bold.
            .AppearanceCell.FontSizeDelta += 1
            .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center

            .Caption = strCaption
            .FieldName = strFieldName

            .OptionsFilter.AllowFilter = False

            .AppearanceHeader.FontStyleDelta = Drawing.FontStyle.Bold

            If intWidth = 0 Then
                .VisibleIndex = -1
            Else
                .VisibleIndex = GetNextColumnIndex()
                .Width = intWidth
            End If

        End With

        Return objColumn

    End Function

    ''' <summary>
    ''' Currency uses the "c" standard format, which follows the current culture's currency
    ''' settings. Quantity shows three decimals with group separators and puts negatives in
    ''' parentheses; for example, -1234.5 shows as (1,234.500). PlainText resets only the format
    ''' type.
    ''' </summary>
    Private Sub SetFormat(ByVal objCol As GridColumn, ByVal intFormat As menmColumnFormats)

        With objCol
            Select Case intFormat

                Case menmColumnFormats.Currency
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "c"

                Case menmColumnFormats.PlainText
                    .DisplayFormat.FormatType = FormatType.None

                Case menmColumnFormats.Quantity
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "##,###,##0.000;(##,###,##0.000)"

            End Select
        End With

    End Sub

    ''' <summary>
    ''' Space with no modifier keys toggles the focused row in multi mode. Setting Handled keeps the
    ''' grid from also processing the key.
    ''' </summary>
    Private Sub mgrdView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mgrdView.KeyDown

        If mblnAllowMulti = True And e.KeyCode = Space And e.Modifiers = Keys.None Then
            mgrdView.InvertRowSelection(mgrdView.FocusedRowHandle)
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Forces black text in every cell, whatever appearance the row's selection or focus state
    ''' would give it.
    ''' </summary>
    Private Sub mgrdView_RowCellStyle(ByVal sender As Object, ByVal e As RowCellStyleEventArgs) Handles mgrdView.RowCellStyle
        e.Appearance.ForeColor = Drawing.Color.Black
    End Sub

    ''' <summary>
    ''' Click carries no location, so the current mouse position is converted to grid-client
    ''' coordinates and hit-tested. A click on a row cell with a real column toggles that row's
    ''' selection, in single mode as well as multi mode.
    ''' </summary>
    Private Sub mgrdView_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mgrdView.Click

        ' don't exit for no record set, but do exit for not clicked on row
        Dim objMouseLocation As New Drawing.Point
        Dim objHitInfo As GridHitInfo

        objMouseLocation = mgrdView.GridControl.PointToClient(System.Windows.Forms.Control.MousePosition)
        objHitInfo = mgrdView.CalcHitInfo(objMouseLocation)

        If objHitInfo.InRow = True Or objHitInfo.InRowCell = True Then
            If objHitInfo.Column.AbsoluteIndex <> -1 Then
                ' List view
                mgrdView.InvertRowSelection(objHitInfo.RowHandle)
            Else
                ' Card view
            End If
        End If

    End Sub

    ''' <summary>
    ''' The row id comes from the key column's cell in the clicked row. The event carries both that
    ''' id and the row's data-source index, and it is raised only when the id text is non-empty.
    ''' </summary>
    Private Sub mgrdView_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles mgrdView.DoubleClick

        ' don't exit for no record set, but do exit for not clicked on row
        Dim objMouseLocation As New Drawing.Point
        Dim objHitInfo As GridHitInfo

        objMouseLocation = mgrdView.GridControl.PointToClient(System.Windows.Forms.Control.MousePosition)
        objHitInfo = mgrdView.CalcHitInfo(objMouseLocation)

        If objHitInfo.InRow = True Or objHitInfo.InRowCell = True Then

            Dim strRowID As String = mgrdView.GetRowCellValue(objHitInfo.RowHandle, mstrKeyColumn).ToString
            Dim intRowFromSource As Integer = mgrdView.GetDataSourceRowIndex(objHitInfo.RowHandle)

            If strRowID <> String.Empty Then
                RaiseEvent AERowDoubleClicked(Me, New AEIDIndexEventArgs(strRowID, intRowFromSource, "Record id and list index set."))
            End If
        End If

    End Sub

    ''' <summary>
    ''' Relays every selection change the grid reports, including those made through AESelectItems
    ''' and the click and space-bar toggles.
    ''' </summary>
    Private Sub mgrdView_SelectionChanged(ByVal sender As Object, ByVal e As SelectionChangedEventArgs) Handles mgrdView.SelectionChanged
        RaiseEvent AESelectionChanged(Me, New AEEventArgs("Selection changed."))
    End Sub

    Private Sub mgrdView_CustomRowFilter(sender As Object, e As RowFilterEventArgs) Handles mgrdView.CustomRowFilter
        ' The data source must be a List(Of AEListItemString) for this cast to work. InStr with
        ' CompareMethod.Text matches anywhere in the text and ignores case; for example, the
        ' filter "ab" shows "Cabin" and "ABC". Setting Handled makes the grid use this result
        ' instead of its own filtering.
        If InStr(CType(mgrdView.DataSource, List(Of AEListItemString)).Item(e.ListSourceRow).Text, mstrFilter, CompareMethod.Text) > 0 Then
            e.Visible = True
        Else
            e.Visible = False
        End If
        e.Handled = True
    End Sub

    ''' <summary>
    ''' can be called from subclass easily
    ''' </summary>
    ''' <value> string of the caption of the focused column in grid</value>
    ''' <returns></returns>
    ''' <remarks>Useful for getting focused column text from a subclass that doesn't have access to mgrdView.FocusedColumn.GetDisplayText(mgrdView.FocusedRowHandle)</remarks>
    Public ReadOnly Property AUFocusedCellText() As String
        Get
            ' With no focused column, the property returns an empty string without asking the
            ' view.
            If mgrdView.FocusedColumn Is Nothing Then
                Return String.Empty
            End If
            Return mgrdView.GetFocusedDisplayText
        End Get
    End Property

End Class
