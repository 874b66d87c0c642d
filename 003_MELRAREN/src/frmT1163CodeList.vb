' Lists the T1163 codes in a filterable grid, both as a maintenance screen for adding, editing and
' deleting codes and as a picker dialog. Calling the ShowDialog overload with an account type
' switches on select mode, which shows the Select button and makes double-click or Enter return
' the chosen code through T1163Code instead of opening the edit form. Form_Load formats the grid,
' loads every code into mlstT1163Codes and fills one grid row per code. Add, edit and delete go
' through mgrGXT1163Codes and then refresh the affected rows. Enable keeps the buttons in step
' with the filtered row count.
Option Strict Off
Option Explicit On

Friend Class frmT1163CodeList
    Inherits frmBase

    ''' <summary>
    ''' Grid column indexes; FormatGrid must add the columns in this same order.
    ''' </summary>
    Public Enum menmCols
        T1163CodeID = 0
        CodeString
    End Enum

    ''' <summary>
    ''' The code behind the current grid row, set by SetT1163Code and returned to the caller in
    ''' select mode.
    ''' </summary>
    Private mobjT1163Code As clsGXT1163Codes
    Private mlstT1163Codes As System.Collections.Generic.List(Of clsGXT1163Codes)
    Private mstrAccountType As String
    Private mblnSelect As Boolean
    ''' <summary>
    ''' Set by EnableYearEnd so that later Enable calls keep Delete disabled.
    ''' </summary>
    Private mblnYERestrict As Boolean = False

    Public ReadOnly Property T1163Code() As clsGXT1163Codes
        Get
            Return mobjT1163Code
        End Get
    End Property

    ''' <summary>
    ''' Fields are set before MyBase.ShowDialog because Form_Load, which runs inside it, reads
    ''' mblnSelect for button visibility and captions.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal strAccountType As String) As System.Windows.Forms.DialogResult

        ' The account type is compared with the chosen code's AccountType in SelectItem.
        mstrAccountType = strAccountType
        mblnSelect = True
        Me.CenterToParent()
        Return MyBase.ShowDialog()

    End Function

    Private Sub Form_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Setup this form.
        AESetupBase(Me)

        'Setup the filter box.
        flxMain.agxSetFilter(lblFilter, txtFilter, menmCols.CodeString)

        'Show buttons if dialog is in select mode.
        btnSelect.Visible = mblnSelect

        'Set captions from DB
        SetGuiStrings()

        'Setup the grid.
        FormatGrid()

        'Get the data.
        GetData()

        'Fill the grid with the current data.
        FillGrid()

        'Enable year end restrictions depending on the application mode
        EnableYearEnd()

        'Setup resizing.
        AESetupResize()

    End Sub

    Private Sub EnableYearEnd()

        ' In Accountant mode Delete is turned off and the restriction flag is kept for later
        ' Enable calls.
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
            Case mgrGXStatic.genmApplicationMode.Accountant
                'disables the delete button in accountant mode
                btnDelete.Enabled = False
                mblnYERestrict = True
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                btnDelete.Enabled = False
                mblnYERestrict = True
            Case mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
                ' do nothing
        End Select

    End Sub

    Private Sub SetGuiStrings()

        btnEdit.Text = utlMsg.GetString(-82046523)          '&Edit
        btnAdd.Text = utlMsg.GetString(77914832)            '&Add
        btnDelete.Text = utlMsg.GetString(-1450878370)      '&Delete

        btnSelect.Text = utlMsg.GetString(1990447017)       '&Select

        Me.Text = utlMsg.GetString(-1792361683)

        ' In select mode the button reads Cancel; as a plain list it reads Close.
        If mblnSelect Then
            btnCancel.Text = utlMsg.GetString(-227292745)   '&Cancel
        Else
            btnCancel.Text = utlMsg.GetString(-78056245)    '&Close
        End If

        'If federal rename titles from ODA 1163 to 1273
        If mgrGXAgriStability.IsFederal = True Then
            ' Only the window caption is changed, so a federal run shows 1273 wherever the caption
            ' text contains 1163.
            Me.Text = Replace(Me.Text, "1163", "1273")
        End If

    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        SelectItem()
    End Sub

    Private Sub flxMain_agxAfterFilter() Handles flxMain.agxAfterFilter
        Enable()
    End Sub

    Private Sub flxMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxMain.DoubleClick
        SelectItem()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Add()
        flxMain.Focus()
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Edit()
        flxMain.Focus()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Delete()
        flxMain.Focus()
    End Sub

    Private Sub flxMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flxMain.KeyDown
        'Select the unit on enter is pressed.

        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SelectItem()
        End If

    End Sub

    Private Sub GetData()
        ' Replaces the list reference with every code from the manager; no filter is applied here.
        mlstT1163Codes = mgrGXT1163Codes.GetListAll
    End Sub

    Private Sub FormatGrid()

        With flxMain
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            ' Starts with no rows and adds the ID and code text columns, whose positions match
            ' menmCols.
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(851916485), 300)
        End With

    End Sub

    Private Sub FillGrid()

        Dim objT1163Code As clsGXT1163Codes

        ' Drawing is paused while the rows are rebuilt, then the filter text is applied again and
        ' Enable updates the buttons for the rows left visible.
        flxMain.agxRedrawOff()
        flxMain.agxClearRows()

        For Each objT1163Code In mlstT1163Codes
            flxMain.agxAddRow()
            FillGrid(flxMain.agxLastRow, objT1163Code)
        Next objT1163Code

        flxMain.agxRedrawOn()

        flxMain.agxSelect(0, 0, False)
        flxMain.agxApplyFilter()
        Enable()

    End Sub
    Private Sub FillGrid(ByVal intRow As Integer, ByVal obj As clsGXT1163Codes)

        ' Writes one code's ID and text into the given row; Edit also uses this to refresh a
        ' single row after a change.
        flxMain(intRow, menmCols.T1163CodeID) = obj.T1163CodeID
        flxMain(intRow, menmCols.CodeString) = obj.CodeString

    End Sub

    Public Sub RefreshData()

        Dim strT1163CodeID As String

        strT1163CodeID = String.Empty

        'Get the current selected T1163CodeID.
        If flxMain.agxGetFilterRows > 0 Then
            strT1163CodeID = flxMain(flxMain.Row, menmCols.T1163CodeID)
        End If

        'Clear existing T1163Codes and get current data.
        mlstT1163Codes.Clear()
        GetData()

        'Fill the grid with the current data.
        FillGrid()

        'Select the last row with same T1163CodeID as selected.
        If strT1163CodeID <> String.Empty Then
            SelectEdited(strT1163CodeID)
        End If

    End Sub

    ''' <summary>
    ''' Checks every row from the first to the last; each match is selected in turn, so with
    ''' duplicates the last match stays selected.
    ''' </summary>
    Private Sub SelectEdited(ByVal strT1163CodeID As String)

        'Loop thru filtered rows, test each against last selected property.
        '   Select if strT1163CodeID has just been edited.

        Dim intRowIndex As Integer

        With flxMain
            For intRowIndex = .agxFirstRow To .agxLastRow
                If flxMain(intRowIndex, menmCols.T1163CodeID) = strT1163CodeID Then
                    .agxSelect(intRowIndex, menmCols.CodeString, True)
                End If
            Next intRowIndex
        End With

    End Sub

    Public Sub Enable()

        ' With at least one visible row, Select and Edit turn on; Delete also needs mblnYERestrict
        ' to be False. With no visible rows, all three turn off.
        If flxMain.agxGetFilterRows > 0 Then
            btnSelect.Enabled = True
            btnEdit.Enabled = True
            btnDelete.Enabled = True And Not mblnYERestrict
        Else
            btnSelect.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

    End Sub

    Private Function SetT1163Code() As clsGXT1163Codes

        ' Loads the code fresh by the ID in the current grid row rather than using the object held
        ' in the list.
        mobjT1163Code = mgrGXT1163Codes.GetByKey(flxMain(flxMain.Row, menmCols.T1163CodeID))

        Return mobjT1163Code

    End Function

    Private Sub Edit()

        Dim frmT1163CodeEdit As New frmT1163CodeEdit

        SetT1163Code()

        frmT1163CodeEdit.T1163Code = mobjT1163Code

        ' Only an OK result rewrites the current row; any other result leaves the grid unchanged.
        If frmT1163CodeEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FillGrid(flxMain.Row, mobjT1163Code)
        End If

        frmT1163CodeEdit.Dispose()

    End Sub

    Private Sub Add()

        'If the Add button is clicked, prompt the user to add from a list.
        '   Current list contains all generic Test constituents.

        Dim frmT1163CodeEdit As frmT1163CodeEdit
        Dim intResponse As System.Windows.Forms.DialogResult

        ' Yes opens the picker list, No opens an empty edit form, and Cancel does nothing.
        intResponse = utlMsg.ShowMessage(-1463892118, , , , utlMsg.MessageButtons.YesNoCancel) 'Add From List?

        If intResponse <> Windows.Forms.DialogResult.Cancel Then
            If intResponse = Windows.Forms.DialogResult.Yes Then
                AddCodesFromList()
            Else
                frmT1163CodeEdit = New frmT1163CodeEdit

                If frmT1163CodeEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    ' The grid is rebuilt first so the new code has a row that SelectEdited can
                    ' find.
                    RefreshData()
                    SelectEdited(frmT1163CodeEdit.T1163Code.T1163CodeID)
                End If
            End If
        End If

    End Sub

    Private Sub AddCodesFromList()

        'Gets from the T1163 constituent file (GenericMaster.BusinessManagement.T1163Constituents).
        '   Refreshes data display upon closing.

        Dim frmT1163CodePicker As New frmT1163CodePicker
        Dim objT1163Code As clsGXT1163Codes
        Dim objContainer As clsGXT1163Codes           'This holds a populated T1163Code to insert.

        ' The picker opens only if InitializeForm returns True, and any result except Cancel saves
        ' the picked items.
        If frmT1163CodePicker.InitializeForm AndAlso frmT1163CodePicker.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            For Each objContainer In frmT1163CodePicker.SelectedItems

                ' Matches on Code, so a picked code that already exists is updated instead of
                ' being added a second time.
                objT1163Code = mgrGXT1163Codes.GetByCode(objContainer.Code)
                If objT1163Code Is Nothing Then
                    'T1163Code is not in the list: Insert.
                    If Not mgrGXT1163Codes.InsertT1163Code(objContainer) Then
                        ' A failed insert or update shows the error and the loop goes on to the
                        ' next picked item.
                        glbError.ShowError()
                    End If
                Else
                    'T1163Code exists Update
                    objContainer.RowID = objT1163Code.RowID
                    objContainer.T1163CodeID = objT1163Code.T1163CodeID

                    If Not mgrGXT1163Codes.UpdateT1163Code(objContainer) Then
                        glbError.ShowError()
                    End If
                End If
            Next

            RefreshData()

        End If

        frmT1163CodePicker.Dispose()

    End Sub

    Private Sub Delete()

        If utlMsg.ShowConfirmation(109519310) <> Windows.Forms.DialogResult.No Then 'Confirm deletion.

            ' Loop thru forms, testing for open edit form for this code.
            ' If found, show and error and abort.

            Dim frmActiveForm As New System.Windows.Forms.Form

            SetT1163Code()
            If Not (Me.MdiParent Is Nothing) Then
                ' An edit form for the same code open as an MDI child blocks the delete; that form
                ' is shown and nothing is removed.
                For Each frmActiveForm In Me.MdiParent.MdiChildren
                    If frmActiveForm.Name = "frmT1163CodeEdit" Then
                        If CType(frmActiveForm, frmT1163CodeEdit).T1163Code.T1163CodeID = mobjT1163Code.T1163CodeID Then
                            utlMsg.ShowErrorMessage(1542780366)
                            frmActiveForm.Activate()
                            Exit Sub
                        End If
                    End If
                Next
            End If

            SetT1163Code()
            ' On success the list entry and the current grid row are removed, and the filter and
            ' buttons are applied again without reloading from the data source.
            If mgrGXT1163Codes.DeleteT1163Code(mobjT1163Code) Then

                mlstT1163Codes.Remove(mobjT1163Code)
                flxMain.Rows.Remove(flxMain.Row)

                flxMain.agxApplyFilter()
                Enable()

            Else
                glbError.ShowError()
            End If

        End If

    End Sub

    Private Sub SelectItem()

        ' Does nothing when the filter leaves no rows visible.
        If flxMain.agxGetFilterRows = 0 Then Exit Sub

        ' The Select button's visibility is how select mode is detected here; outside select mode
        ' this acts as Edit.
        If btnSelect.Visible Then
            SetT1163Code()

            ' Rejects the pick when one side is "I" and the other is "E"; any other pair of
            ' account types is accepted.
            If mstrAccountType = "I" And mobjT1163Code.AccountType = "E" Or mstrAccountType = "E" And mobjT1163Code.AccountType = "I" Then
                utlMsg.ShowErrorMessage(-1076247283)
                Exit Sub

            Else
                ' Setting DialogResult to OK is what tells the caller to read T1163Code.
                DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Else
            Edit()
        End If

    End Sub

End Class
