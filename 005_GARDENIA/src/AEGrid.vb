' Extends the DevExpress grid control with setup, column and in-cell editor builders for its main
' grid view, and turns clicks, double-clicks and status-cell hovers into events or tooltips that
' carry the row's key value, its data source index and the field name. AESetup must run first
' because it stores the main view in mgrdView, which every other method and handler uses. An
' editor can only be attached to a column already added under the same field name. Attaching it
' also records the field as editable, and the ShowingEditor handler blocks editing in every other
' column. The key and status column names, set by AEAddKeyColumn and AEAddStatusColumn, are read
' by the click, selection and tooltip code.
Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid

<System.ComponentModel.ToolboxItem(True)>
Partial Public Class AEGrid
    Inherits DevExpress.XtraGrid.GridControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

    ''' <summary>
    ''' Status codes held in the status column. Their integer values 0 to 3 match the image
    ''' positions in the list built by AEAddStatusColumn and are the keys looked up in the status
    ''' tooltip dictionary.
    ''' </summary>
    Public Enum menmRowStatus
        None = 0
        OK = 1
        Warning = 2
        [Error] = 3
    End Enum
    Public Enum menmButtonType
        [Select]
        Clear
    End Enum
    ''' <summary>
    ''' Names used as field names for hidden helper columns. AEIsRowDirty is the column that
    ''' AEHighlightDirty adds and tests in its format rule.
    ''' </summary>
    Private Enum menmDefaultCols
        AEIsRowDirty
        AERowStatus
    End Enum
    ''' <summary>
    ''' SetFormat only handles Currency, PlainText and Quantity. Any other value leaves the column's
    ''' display format as it was.
    ''' </summary>
    Public Enum menmColumnFormats
        Currency
        PlainText
        Quantity
        Decimal_AmountSigned
        Currency_AmountSigned
    End Enum

#Region "Properties"
    ''' <summary>
    ''' Main view of the grid, stored by AESetup. It stays Nothing until then, so columns, editors
    ''' and handlers all depend on AESetup having run.
    ''' </summary>
    Private WithEvents mgrdView As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' Declared WithEvents so the GetActiveObjectInfo handler attaches as soon as AESetup assigns
    ''' the base tooltip controller.
    ''' </summary>
    Private WithEvents mctlToolTips As ToolTipController
    ''' <summary>
    ''' Field name of the key column. It stays empty until AEAddKeyColumn runs, and AEGetSelectedID
    ''' and AEGetSelectedIndex refuse with a message box while it is empty.
    ''' </summary>
    Private mstrKeyColumn As String = ""
    Private mstrStatusColumn As String = ""
    Private mblnHighlightDirty As Boolean = False
    ''' <summary>
    ''' Maps a status value to its tooltip text. AEAddStatusColumn replaces the whole dictionary
    ''' with the caller's one.
    ''' </summary>
    Private mdicStatusToolTips As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Fields that received an editor through AddEditor. Only these columns may open an editor.
    ''' </summary>
    Private mlstEditableFields As List(Of String) = New List(Of String)
#End Region

#Region "Event Declarations"
    Public Event AELinkClicked(ByVal sender As Object, ByVal e As AEIDIndexFieldnameEventArgs)
    Public Event AERowDoubleClicked(ByVal sender As Object, ByVal e As AEIDIndexEventArgs)
    Public Event AECellSelectClicked(ByVal sender As Object, ByVal e As AEIDIndexFieldnameEventArgs)
    Public Event AECellClearClicked(ByVal sender As Object, ByVal e As AEIDIndexFieldnameEventArgs)
#End Region

#Region "Methods"

    Public Function AESetup(ByVal blnEditable As Boolean, ByVal blnHighlightDirty As Boolean) As Boolean

        mgrdView = CType(Me.MainView, GridView)

        mgrdView.ColumnPanelRowHeight = 30

        mgrdView.FocusRectStyle = DrawFocusRectStyle.RowFocus

        mgrdView.OptionsBehavior.Editable = blnEditable
        ' Opens the editor on mouse down, so hyperlink and button editors react to the first click
        ' on a cell.
        mgrdView.OptionsBehavior.EditorShowMode = EditorShowMode.MouseDown
        mgrdView.OptionsCustomization.AllowColumnMoving = False
        mgrdView.OptionsCustomization.AllowFilter = False
        mgrdView.OptionsFind.AlwaysVisible = True
        mgrdView.OptionsSelection.EnableAppearanceFocusedCell = False
        ' Editor buttons appear only on the focused row. This matches the button handler, which
        ' reads its row from FocusedRowHandle.
        mgrdView.OptionsView.ShowButtonMode = ShowButtonModeEnum.ShowForFocusedRow
        mgrdView.OptionsView.ShowIndicator = False
        mgrdView.OptionsView.ShowGroupPanel = False
        mgrdView.RowHeight = 20

        ' Must come after mgrdView is assigned, because AEHighlightDirty adds a column and a
        ' format rule to that view.
        If blnHighlightDirty Then AEHighlightDirty()

        'set tooltip controller
        mctlToolTips = MyBase.ToolTipController


        ' The result is True on every path.
        Return True

    End Function

    Public Sub AEHideFind()

        mgrdView.OptionsFind.AlwaysVisible = False

    End Sub

    ''' <summary>
    ''' Width 0 makes AddColumn give the key column VisibleIndex -1. The column is hidden, but
    ''' GetRowCellValue can still read its values.
    ''' </summary>
    Public Function AEAddKeyColumn(ByVal strFieldName As String) As GridColumn

        'set key column
        mstrKeyColumn = strFieldName

        Return AddColumn(strFieldName, "", 0)

    End Function

    Public Sub AEAddStatusColumn(ByVal strFieldName As String, ByVal dicStatusToolTips As Dictionary(Of Integer, String))

        'set status column
        mstrStatusColumn = strFieldName

        'set tooltips
        mdicStatusToolTips = dicStatusToolTips

        'add images
        Dim lstImages As ImageList = New ImageList
        ' The image order matches menmRowStatus: None 0, OK 1, Warning 2, Error 3.
        lstImages.Images.AddRange(New Image() {My.Resources.imgStatusNone, My.Resources.imgStatusOK, My.Resources.imgStatusWarning, My.Resources.imgStatusError})

        'build image combo
        Dim ctlColumnEdit As New RepositoryItemImageComboBox
        ' Removing the buttons takes away the drop-down arrow, so the cell shows only the status
        ' glyph.
        ctlColumnEdit.Buttons.Clear()
        ctlColumnEdit.GlyphAlignment = DevExpress.Utils.HorzAlignment.Center
        ' The third argument is the image index, so Error, with value 3, shows the fourth image,
        ' imgStatusError. The order in which items are added does not matter.
        ctlColumnEdit.Items.Add(New ImageComboBoxItem(menmRowStatus.[Error].ToString, menmRowStatus.[Error], 3))
        ctlColumnEdit.Items.Add(New ImageComboBoxItem(menmRowStatus.None.ToString, menmRowStatus.None, 0))
        ctlColumnEdit.Items.Add(New ImageComboBoxItem(menmRowStatus.OK.ToString, menmRowStatus.OK, 1))
        ctlColumnEdit.Items.Add(New ImageComboBoxItem(menmRowStatus.Warning.ToString, menmRowStatus.Warning, 2))
        ctlColumnEdit.SmallImages = lstImages

        'add column
        Dim col As GridColumn = AddColumn(strFieldName, "", 20)
        col.ColumnEdit = ctlColumnEdit

    End Sub

    ''' <summary>
    ''' Adds a hidden AEIsRowDirty column that the bound data must supply. A format rule then bolds
    ''' the whole row wherever that value equals True.
    ''' </summary>
    Public Sub AEHighlightDirty()
        'add column
        AddColumn(menmDefaultCols.AEIsRowDirty.ToString, "", 0).Visible = False

        'create format rule
        Dim FormatRule As GridFormatRule = New GridFormatRule()
        FormatRule.ApplyToRow = True
        FormatRule.Column = mgrdView.Columns(menmDefaultCols.AEIsRowDirty.ToString)
        Dim cnd As FormatConditionRuleValue = New FormatConditionRuleValue()
        cnd.Condition = FormatCondition.Equal
        ' Uses one of the grid's predefined appearance names for the rule's styling.
        cnd.PredefinedName = "Bold Text"
        cnd.Value1 = True
        FormatRule.Rule = cnd
        mgrdView.FormatRules.Add(FormatRule)

        'set flags
        mblnHighlightDirty = True
    End Sub

    ''' <summary>
    ''' Width 0 hides the column, both through VisibleIndex -1 in AddColumn and through Visible set
    ''' here. The column is always formatted as plain text.
    ''' </summary>
    Public Function AEAddColumn(ByVal strFieldName As String, ByVal strCaption As String, ByVal intWidth As Integer) As GridColumn

        Dim col As GridColumn = AddColumn(strFieldName, strCaption, intWidth)

        If intWidth = 0 Then
            col.Visible = False
        End If

        SetFormat(col, menmColumnFormats.PlainText)

        Return col

    End Function

    Public Function AEAddColumn(ByVal strFieldName As String, ByVal strCaption As String, ByVal inWidth As Integer, ByVal intFormat As menmColumnFormats) As GridColumn

        ' Unlike the overload above, this does not set Visible. A width of 0 still hides the
        ' column through the VisibleIndex -1 set in AddColumn.
        Dim col As GridColumn = AddColumn(strFieldName, strCaption, inWidth)
        SetFormat(col, intFormat)

        Return col

    End Function

    ''' <summary>
    ''' The text part cannot be typed into. Button index 0 is the select button, using imgButton,
    ''' and index 1 is the optional clear button. The press handler uses these indexes to decide
    ''' which event to raise.
    ''' </summary>
    Public Function AEAddEditorLabel(ByVal strFieldName As String, ByVal imgButton As Image, ByVal blnClear As Boolean) As RepositoryItemButtonEdit

        Dim ctlLabel As New RepositoryItemButtonEdit
        ctlLabel.TextEditStyle = TextEditStyles.DisableTextEditor
        ctlLabel.Buttons.Clear()

        'add button
        Dim buttonSelect As EditorButton = New EditorButton(ButtonPredefines.Glyph, "", -1, True, True, False, ImageLocation.MiddleCenter, imgButton)
        ctlLabel.Buttons.Add(buttonSelect)

        'add button
        If blnClear Then
            Dim buttonClear As EditorButton = New EditorButton(ButtonPredefines.Glyph, "", -1, True, True, False, ImageLocation.MiddleCenter, My.Resources.imgButtonClear)
            ctlLabel.Buttons.Add(buttonClear)
        End If

        'add editor
        AddHandler ctlLabel.ButtonPressed, AddressOf AEAddEditorLabel_LabelButtonClick
        ' The column for strFieldName must already exist, because AddEditor assigns the editor to
        ' it.
        AddEditor(ctlLabel, strFieldName)

        'return 
        Return ctlLabel

    End Function

    ''' <summary>
    ''' Requires a key column with a non-null value in the focused row, because ToString is called
    ''' on that value directly.
    ''' </summary>
    Private Sub AEAddEditorLabel_LabelButtonClick(sender As Object, e As ButtonPressedEventArgs)

        Dim strID As String = mgrdView.GetRowCellValue(mgrdView.FocusedRowHandle, mstrKeyColumn).ToString
        ' Converts the view's row handle, which follows sorting and find filtering, into the row's
        ' position in the bound list.
        Dim intIndex As Integer = mgrdView.GetDataSourceRowIndex(mgrdView.FocusedRowHandle)
        Dim strFieldName As String = mgrdView.FocusedColumn.FieldName

        ' Index 0 is the select button. Any other index can only be the clear button added when
        ' blnClear was True.
        If e.Button.Index = 0 Then
            RaiseEvent AECellSelectClicked(Me, New GARDENIA.AEIDIndexFieldnameEventArgs(strID, intIndex, strFieldName, "Select clicked."))
        Else
            RaiseEvent AECellClearClicked(Me, New GARDENIA.AEIDIndexFieldnameEventArgs(strID, intIndex, strFieldName, "Clear clicked"))
        End If

    End Sub

    ''' <summary>
    ''' Both overloads share the editor built by AddEditorLookup. Only the item type of the bound
    ''' list differs.
    ''' </summary>
    Public Function AEAddEditorLookup(ByVal strFieldName As String, ByVal lst As List(Of AEListItemInteger)) As RepositoryItemLookUpEdit

        Dim ctlLookup As RepositoryItemLookUpEdit = AddEditorLookup(strFieldName)
        ctlLookup.DataSource = lst
        Return ctlLookup

    End Function

    Public Function AEAddEditorLookup(ByVal strFieldName As String, ByVal lst As List(Of AEListItemString)) As RepositoryItemLookUpEdit

        Dim ctlLookup As RepositoryItemLookUpEdit = AddEditorLookup(strFieldName)
        ctlLookup.DataSource = lst
        Return ctlLookup

    End Function

    ''' <summary>
    ''' Looks up the existing editor by the Name that AddEditor set to the field name.
    ''' AEAddEditorLookup must already have run for this field, or the lookup or the cast fails.
    ''' </summary>
    Public Function AESetEditorLookup(ByVal strFieldName As String, ByVal lst As List(Of AEListItemString)) As RepositoryItemLookUpEdit

        'get editor
        Dim ctlLookup As RepositoryItemLookUpEdit = CType(Me.RepositoryItems(strFieldName), RepositoryItemLookUpEdit)
        ctlLookup.DataSource = lst
        Return ctlLookup

    End Function

    ''' <summary>
    ''' Display and value members take their names from AEListItemBase(Of Integer).menmFields. These
    ''' enum names are the same for any type argument, so the editor works for both integer and
    ''' string item lists.
    ''' </summary>
    Private Function AddEditorLookup(ByVal strFieldName As String) As RepositoryItemLookUpEdit

        'build editor
        Dim ctlLookup As RepositoryItemLookUpEdit = New RepositoryItemLookUpEdit
        ctlLookup.DisplayMember = AEListItemBase(Of Integer).menmFields.Text.ToString
        ctlLookup.DropDownRows = 10 'max number of visible listbox drop-down
        ctlLookup.NullText = String.Empty
        ctlLookup.ShowFooter = False
        ctlLookup.ShowHeader = False
        ctlLookup.TextEditStyle = TextEditStyles.DisableTextEditor
        ' With this set, the popup grows to at most 10 rows and scrolls beyond that.
        ctlLookup.UseDropDownRowsAsMaxCount = True
        ctlLookup.ValueMember = AEListItemBase(Of Integer).menmFields.ID.ToString

        'add columns
        ctlLookup.Columns.Clear()
        ' The popup shows a single Text column, 300 pixels wide, with no header.
        ctlLookup.Columns.Add(New LookUpColumnInfo(AEListItemBase(Of Integer).menmFields.Text.ToString, 300))


        'add editor
        AddEditor(ctlLookup, strFieldName)
        Return ctlLookup

    End Function

    ''' <summary>
    ''' Only each item's Text is kept. IDs are dropped, and the cell stores the chosen or typed
    ''' string.
    ''' </summary>
    Public Function AEAddEditorMemorized(ByVal strFieldName As String, intMaxLength As Integer, lstItems As List(Of AEListItemString)) As RepositoryItemComboBox

        Dim lstStrings As New List(Of String)
        For Each item As AEListItemString In lstItems
            lstStrings.Add(item.Text)
        Next

        Return AEAddEditorMemorized(strFieldName, intMaxLength, lstStrings)

    End Function
    ''' <summary>
    ''' A free-text combo: the user may type up to intMaxLength characters or pick one of the listed
    ''' strings.
    ''' </summary>
    Public Function AEAddEditorMemorized(ByVal strFieldName As String, intMaxLength As Integer, lstItems As List(Of String)) As RepositoryItemComboBox

        'build editor
        Dim ctlMemorized As New RepositoryItemComboBox
        ctlMemorized.DropDownRows = 10 'max number of visible listbox drop-down
        ctlMemorized.Items.AddRange(lstItems)
        ctlMemorized.MaxLength = intMaxLength

        'add editor
        AddEditor(ctlMemorized, strFieldName)
        Return ctlMemorized

    End Function

    Public Function AEAddEditorHyperlink(ByVal strFieldName As String) As RepositoryItemHyperLinkEdit

        'build editor
        Dim ctlLink As RepositoryItemHyperLinkEdit = New RepositoryItemHyperLinkEdit

        'set button properties
        ctlLink.StartLinkOnClickingEmptySpace = True
        ' SingleClick opens the link on one click. StartLinkOnClickingEmptySpace also lets clicks
        ' on blank space in the cell open it.
        ctlLink.SingleClick = True

        'add editor
        AddHandler ctlLink.OpenLink, AddressOf ctl_OpenLink
        AddEditor(ctlLink, strFieldName)
        Return ctlLink

    End Function

    ''' <summary>
    ''' Reads the row and column from the focused cell, which the click has just focused. Like the
    ''' label handler, it needs a non-null key value.
    ''' </summary>
    Private Sub ctl_OpenLink(ByVal sender As Object, ByVal e As OpenLinkEventArgs)

        Dim strID As String = mgrdView.GetRowCellValue(mgrdView.FocusedRowHandle, mstrKeyColumn).ToString
        Dim intIndex As Integer = mgrdView.GetDataSourceRowIndex(mgrdView.FocusedRowHandle)
        Dim strFieldName As String = mgrdView.FocusedColumn.FieldName

        RaiseEvent AELinkClicked(Me, New GARDENIA.AEIDIndexFieldnameEventArgs(strID, intIndex, strFieldName, "Link clicked."))

    End Sub

    ''' <summary>
    ''' Returns the key of the first selected row, or an empty string when there is no key column or
    ''' no selection.
    ''' </summary>
    Public Function AEGetSelectedID() As String

        'require id column
        If mstrKeyColumn = String.Empty Then
            MsgBox("Key column not set.")
            Return String.Empty
        End If

        'get selected rows
        If mgrdView.SelectedRowsCount = -1 Then Return String.Empty
        Dim intRows() As Integer = mgrdView.GetSelectedRows()

        'return primary key of first selected row
        For Each intRow As Integer In intRows
            ' The loop ends at its first element, so with several rows selected only the first in
            ' GetSelectedRows order is used.
            Return mgrdView.GetRowCellValue(intRow, mstrKeyColumn).ToString
        Next


        'return empty string
        Return String.Empty

    End Function

    ''' <summary>
    ''' Same selection logic as AEGetSelectedID, but returns the data source index. -1 means no key
    ''' column or no selection.
    ''' </summary>
    Public Function AEGetSelectedIndex() As Integer

        'require id column
        If mstrKeyColumn = String.Empty Then
            MsgBox("Key column not set.")
            Return -1
        End If

        'get selected rows
        If mgrdView.SelectedRowsCount = -1 Then Return -1
        Dim intRows() As Integer = mgrdView.GetSelectedRows()

        'return list index of first selected row
        For Each intRow As Integer In intRows
            Return mgrdView.GetDataSourceRowIndex(intRow)
        Next

        'return no index
        Return -1

    End Function

    Public Sub AERefreshEditor()

        mgrdView.RefreshEditor(True)

    End Sub

    Public Sub AERefreshDataSource()

        MyBase.RefreshDataSource()

    End Sub

    ''' <summary>
    ''' The editor's Name becomes the field name, which AESetEditorLookup later uses to find it. The
    ''' column for strFieldName must already exist.
    ''' </summary>
    Private Sub AddEditor(ByVal ctl As RepositoryItem, ByVal strFieldName As String)

        'add control to repository items
        MyBase.RepositoryItems.Add(ctl)

        'set name
        ctl.Name = strFieldName

        'set appearance
        ctl.Appearance.ForeColor = Color.Black

        'add control to column
        mgrdView.Columns(strFieldName).ColumnEdit = ctl

        'add events handlers
        AddHandler ctl.EditValueChanged, AddressOf Editor_EditValueChanged

        'add to collection of editable fields
        mlstEditableFields.Add(strFieldName)

    End Sub

    ''' <summary>
    ''' Returns one past the highest visible index. Hidden columns have -1 and add nothing. For
    ''' example, visible indexes 0, 1 and 2 give 3, and no visible columns give 0.
    ''' </summary>
    Private Function GetNextColumnIndex() As Integer

        Dim intIndex As Integer = 0

        'loop through collection of columns
        Dim col As GridColumn
        For Each col In mgrdView.Columns
            If col.VisibleIndex >= intIndex Then
                intIndex = col.VisibleIndex + 1
            End If
        Next

        'return next index
        Return intIndex

    End Function

    ''' <summary>
    ''' Every caption gets a leading space, so an empty caption becomes two spaces. Width 0 hides
    ''' the column; any other width places it after the current visible columns.
    ''' </summary>
    Private Function AddColumn(ByVal strFieldName As String, ByVal strCaption As String, ByVal intWidth As Integer) As GridColumn

        'add padding
        If strCaption = "" Then
            strCaption = " "
        End If

        'create column object
        Dim col As GridColumn = mgrdView.Columns.Add()
        col.Caption = " " & strCaption
        col.FieldName = strFieldName
        col.OptionsFilter.AllowFilter = False
        col.AppearanceHeader.FontStyleDelta = FontStyle.Bold

        'set dimensions
        If intWidth = 0 Then
            col.VisibleIndex = -1
        Else
            col.VisibleIndex = GetNextColumnIndex()
            col.Width = intWidth
        End If

        'return column
        Return col

    End Function

    Private Sub SetFormat(ByVal objCol As GridColumn, ByVal intFormat As menmColumnFormats)

        'set default column format
        Select Case intFormat

            Case menmColumnFormats.Currency
                objCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' "c" formats values as currency using the current culture's symbol and decimals.
                objCol.DisplayFormat.FormatString = "c"

            Case menmColumnFormats.PlainText
                objCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.None

            Case menmColumnFormats.Quantity
                objCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                ' Shows three decimals with group separators and puts negatives in parentheses, so
                ' -1234.5 shows as (1,234.500).
                objCol.DisplayFormat.FormatString = "##,###,##0.000;(##,###,##0.000)"

        End Select

    End Sub

    ''' <summary>
    ''' Even when the view is editable, only columns registered through AddEditor may open an
    ''' editor.
    ''' </summary>
    Private Sub mgrdView_ShowingEditor(sender As Object, e As ComponentModel.CancelEventArgs) Handles mgrdView.ShowingEditor

        If Not mlstEditableFields.Contains(mgrdView.FocusedColumn.FieldName) Then
            e.Cancel = True
        End If

    End Sub


    ''' <summary>
    ''' Runs for every painted cell. Hyperlink columns draw blue and all other cells black.
    ''' </summary>
    Private Sub mgrdView_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles mgrdView.RowCellStyle

        'set all hyperlink fields to blue
        If e.Column.ColumnEdit IsNot Nothing AndAlso TypeOf e.Column.ColumnEdit Is RepositoryItemHyperLinkEdit Then
            e.Appearance.ForeColor = Color.Blue
        Else
            e.Appearance.ForeColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' Converts the mouse position into a grid hit, because the DoubleClick event carries no
    ''' location.
    ''' </summary>
    Private Sub mgrdView_DoubleClick(sender As Object, e As EventArgs) Handles mgrdView.DoubleClick

        'determine what was clicked on
        Dim CursorPosition As Point = mgrdView.GridControl.PointToClient(Control.MousePosition) 'translates where the mouse was clicked relative to the grid
        Dim hitInfo As GridHitInfo = mgrdView.CalcHitInfo(CursorPosition) 'gets the object location corresponding to the clicked position

        'if within row, get id and raise event
        If hitInfo.InRow OrElse hitInfo.InRowCell Then

            'get id and index
            Dim strID As String = Convert.ToString(mgrdView.GetRowCellValue(hitInfo.RowHandle, mstrKeyColumn))
            Dim intIndex As Integer = mgrdView.GetDataSourceRowIndex(hitInfo.RowHandle)

            'validate and raise event
            If strID <> String.Empty Then
                RaiseEvent AERowDoubleClicked(Me, New GARDENIA.AEIDIndexEventArgs(strID, intIndex, "Record id and list index set."))
            End If
        End If

    End Sub

    ''' <summary>
    ''' PostEditor writes the new value into the data source at once, without waiting for the cell
    ''' to lose focus.
    ''' </summary>
    Private Sub Editor_EditValueChanged(sender As Object, e As EventArgs)

        mgrdView.PostEditor()

        'make bold if dirty
        If mblnHighlightDirty AndAlso TypeOf (sender) Is BaseEdit Then
            CType(sender, BaseEdit).Font = New System.Drawing.Font(CType(sender, BaseEdit).Font,
                                                                    Drawing.FontStyle.Bold)
        End If

    End Sub

    ''' <summary>
    ''' Builds the status tooltip when the mouse is over a status cell whose value has an entry in
    ''' the tooltip dictionary.
    ''' </summary>
    Private Sub mctlToolTips_GetActiveObjectInfo(ByVal sender As Object, ByVal e As DevExpress.Utils.ToolTipControllerGetActiveObjectInfoEventArgs) Handles mctlToolTips.GetActiveObjectInfo

        'skip if the tooltip is not for this grid
        If e.SelectedControl IsNot Me Then Exit Sub

        'skip if no status field
        If mstrStatusColumn = String.Empty Then Exit Sub

        'get hit
        Dim CursorPosition As Point = mgrdView.GridControl.PointToClient(Control.MousePosition) 'translates where the mouse is relative to the grid
        Dim hitInfo As GridHitInfo = mgrdView.CalcHitInfo(CursorPosition) 'gets the object location corresponding to the position

        'validate location
        If Not hitInfo.InRowCell Then Exit Sub
        If hitInfo.Column IsNot mgrdView.Columns(mstrStatusColumn) Then Exit Sub

        'validate value
        Dim intValue As Integer = CInt(mgrdView.GetRowCellValue(hitInfo.RowHandle, mstrStatusColumn))
        If Not mdicStatusToolTips.ContainsKey(intValue) Then Exit Sub

        'add the ToolTipControlInfo object containing tooltip text to the e.Info property
        e.Info = New DevExpress.Utils.ToolTipControlInfo(mstrStatusColumn & " : " & hitInfo.RowHandle.ToString, mdicStatusToolTips(intValue))

        'set image
        Select Case intValue

            Case menmRowStatus.OK
                e.Info.ToolTipImage = My.Resources.imgStatusOK

            Case menmRowStatus.Warning
                e.Info.ToolTipImage = My.Resources.imgStatusWarning
                e.Info.Title = IIf(AECulture.IsEnglish, "Warning", "Avertissement")

            Case menmRowStatus.Error
                e.Info.ToolTipImage = My.Resources.imgStatusError
                ' The French title ends with a non-breaking space, ChrW(160).
                e.Info.Title = IIf(AECulture.IsEnglish, "Error", "Erreur" & ChrW(160))

        End Select

    End Sub

    ''' <summary>
    ''' Returns the focused cell's formatted display text, or an empty string when no column has
    ''' focus.
    ''' </summary>
    Public ReadOnly Property AUFocusedCellText() As String
        Get
            If mgrdView.FocusedColumn Is Nothing Then
                Return String.Empty
            Else
                Return mgrdView.GetFocusedDisplayText
            End If
        End Get
    End Property


#End Region

End Class
