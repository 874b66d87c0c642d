Option Strict Off
Option Explicit On

''' <summary>
''' The T2042 line codes of one account type (the T2042 twin of frmT1163CodeList): lists them,
''' adds (from the built-in list or blank), edits and deletes them through mgrGXT2042Codes, and in
''' select mode returns the chosen code to AEPickerLabelT2042.
''' </summary>
Friend Class frmT2042CodeList
    Inherits frmBase

    ''' <summary>
    ''' These values are grid column indices and must match the order of agxAddCol in FormatGrid.
    ''' </summary>
    Public Enum menmCols
        T2042CodeID = 0
        CodeString
    End Enum

    Private mobjT2042Code As clsGXT2042Codes
    Private mlstT2042Codes As System.Collections.Generic.List(Of clsGXT2042Codes)
    Private mstrAccountType As String = String.Empty
    Private mblnSelect As Boolean
    Private mblnYERestrict As Boolean = False

    Public ReadOnly Property T2042Code() As clsGXT2042Codes
        Get
            ' SetT2042Code sets this during Edit and Delete too, so check for an OK result before
            ' using it.
            Return mobjT2042Code
        End Get
    End Property

    Public Overloads Function ShowDialog(ByVal strAccountType As String) As System.Windows.Forms.DialogResult

        mstrAccountType = strAccountType
        ' Only this overload sets select mode; otherwise Select is hidden and Cancel reads Close.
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

        ' Delete stays off in the accountant's copy and in a client file past its dividing date.
        Select Case mgrGXSystemSettings.Settings.ApplicationMode
            Case mgrGXStatic.genmApplicationMode.Accountant, mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                btnDelete.Enabled = False
                ' Enable runs again after every filter change, so this flag keeps delete off.
                mblnYERestrict = True
        End Select

    End Sub

    Private Sub SetGuiStrings()

        btnEdit.Text = utlMsg.GetString(-82046523)          '&Edit
        btnAdd.Text = utlMsg.GetString(77914832)            '&Add
        btnDelete.Text = utlMsg.GetString(-1450878370)      '&Delete

        btnSelect.Text = utlMsg.GetString(1990447017)       '&Select

        ' The T1163 list's caption, with this form's code number.
        Me.Text = Replace(utlMsg.GetString(-1792361683), "1163", "2042")

        If mblnSelect Then
            btnCancel.Text = utlMsg.GetString(-227292745)   '&Cancel
        Else
            btnCancel.Text = utlMsg.GetString(-78056245)    '&Close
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

        If e.KeyCode = Keys.Enter Then
            ' Enter is consumed here so it picks an item instead of moving the grid cursor.
            e.Handled = True
            SelectItem()
        End If

    End Sub

    Private Sub GetData()
        ' T2042 codes belong to income or expense accounts; the list shows those of the account type.
        mlstT2042Codes = mgrGXT2042Codes.GetListByAccountType(mstrAccountType)
    End Sub

    Private Sub FormatGrid()

        With flxMain
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            ' Hidden key column read by SetT2042Code, RefreshData and SelectEdited.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(851916485), 300, True)
        End With

    End Sub

    Private Sub FillGrid()

        flxMain.agxRedrawOff()
        flxMain.agxClearRows()

        For Each objT2042Code As clsGXT2042Codes In mlstT2042Codes
            flxMain.agxAddRow()
            FillGrid(flxMain.agxLastRow, objT2042Code)
        Next objT2042Code

        flxMain.agxRedrawOn()

        flxMain.agxSelect(0, 0, False)
        flxMain.agxApplyFilter()
        Enable()

    End Sub

    Private Sub FillGrid(ByVal intRow As Integer, ByVal obj As clsGXT2042Codes)

        flxMain(intRow, menmCols.T2042CodeID) = obj.T2042CodeID
        flxMain(intRow, menmCols.CodeString) = obj.CodeString

    End Sub

    Public Sub RefreshData()

        Dim strT2042CodeID As String = String.Empty

        ' Capture the selected ID before reloading, because FillGrid moves the selection back to
        ' the first row.
        If flxMain.agxGetFilterRows > 0 Then
            strT2042CodeID = flxMain(flxMain.Row, menmCols.T2042CodeID)
        End If

        GetData()
        FillGrid()

        If strT2042CodeID <> String.Empty Then
            SelectEdited(strT2042CodeID)
        End If

    End Sub

    Private Sub SelectEdited(ByVal strT2042CodeID As String)

        With flxMain
            For intRowIndex As Integer = .agxFirstRow To .agxLastRow
                If flxMain(intRowIndex, menmCols.T2042CodeID) = strT2042CodeID Then
                    .agxSelect(intRowIndex, menmCols.CodeString, True)
                    Exit For
                End If
            Next intRowIndex
        End With

    End Sub

    Public Sub Enable()

        If flxMain.agxGetFilterRows > 0 Then
            btnSelect.Enabled = True
            btnEdit.Enabled = True
            ' Under year-end restriction, delete stays off even when rows are visible.
            btnDelete.Enabled = Not mblnYERestrict
        Else
            btnSelect.Enabled = False
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

    End Sub

    Private Function SetT2042Code() As clsGXT2042Codes

        ' The key is read from hidden column 0 and the record is reloaded, so the result reflects
        ' stored data, not grid text.
        mobjT2042Code = mgrGXT2042Codes.GetByKey(flxMain(flxMain.Row, menmCols.T2042CodeID))

        Return mobjT2042Code

    End Function

    Private Sub Edit()

        Dim frmT2042CodeEdit As New frmT2042CodeEdit

        SetT2042Code()

        If Not frmT2042CodeEdit.InitializeForm(mobjT2042Code) Then
            glbError.ShowError()
        ElseIf frmT2042CodeEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Only the current row is rewritten; the list is not reloaded.
            FillGrid(flxMain.Row, mobjT2042Code)
        End If

    End Sub

    Private Sub Add()

        Dim frmT2042CodeEdit As frmT2042CodeEdit
        Dim intResponse As System.Windows.Forms.DialogResult

        intResponse = utlMsg.ShowMessage(-1463892118, , , , utlMsg.MessageButtons.YesNoCancel) 'Add From List?

        ' Yes imports from the list, No opens a blank edit form, and Cancel does nothing.
        If intResponse <> Windows.Forms.DialogResult.Cancel Then
            If intResponse = Windows.Forms.DialogResult.Yes Then
                AddCodesFromList()
            Else
                frmT2042CodeEdit = New frmT2042CodeEdit

                If Not frmT2042CodeEdit.InitializeForm(mstrAccountType) Then
                    glbError.ShowError()
                ElseIf frmT2042CodeEdit.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    RefreshData()
                    ' RefreshData first restores the old selection; this then moves it to the
                    ' newly added code.
                    SelectEdited(frmT2042CodeEdit.T2042Code.T2042CodeID)
                End If
            End If
        End If

    End Sub

    Private Sub AddCodesFromList()

        ' Built-in codes of the account type: new ones are inserted, existing ones updated.
        Dim frmT2042CodePicker As New frmT2042CodePicker
        Dim objT2042Code As clsGXT2042Codes

        If frmT2042CodePicker.InitializeForm(mstrAccountType) AndAlso frmT2042CodePicker.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then

            For Each objContainer As clsGXT2042Codes In frmT2042CodePicker.SelectedItems

                objT2042Code = mgrGXT2042Codes.GetByCode(objContainer.Code)
                If objT2042Code Is Nothing Then
                    If Not mgrGXT2042Codes.InsertT2042Code(objContainer) Then
                        glbError.ShowError()
                    End If
                Else
                    objContainer.RowID = objT2042Code.RowID
                    objContainer.T2042CodeID = objT2042Code.T2042CodeID

                    If Not mgrGXT2042Codes.UpdateT2042Code(objContainer) Then
                        glbError.ShowError()
                    End If
                End If
            Next

            RefreshData()

        End If

    End Sub

    Private Sub Delete()

        ' Any answer other than No proceeds with the delete.
        If utlMsg.ShowConfirmation(109519310) <> Windows.Forms.DialogResult.No Then 'Confirm deletion.

            SetT2042Code()

            ' An edit form open on this code stops the delete.
            If Not (Me.MdiParent Is Nothing) Then
                For Each frmActiveForm As System.Windows.Forms.Form In Me.MdiParent.MdiChildren
                    If TypeOf frmActiveForm Is frmT2042CodeEdit AndAlso
                        CType(frmActiveForm, frmT2042CodeEdit).T2042Code.T2042CodeID = mobjT2042Code.T2042CodeID Then
                        utlMsg.ShowErrorMessage(1542780366)
                        frmActiveForm.Activate()
                        Exit Sub
                    End If
                Next
            End If

            If mgrGXT2042Codes.DeleteT2042Code(mobjT2042Code) Then

                mlstT2042Codes.RemoveAll(Function(x) x.T2042CodeID = mobjT2042Code.T2042CodeID)
                flxMain.Rows.Remove(flxMain.Row)

                flxMain.agxApplyFilter()
                Enable()

            Else
                glbError.ShowError()
            End If

        End If

    End Sub

    Private Sub SelectItem()

        ' Nothing is picked when the filter hides every row.
        If flxMain.agxGetFilterRows = 0 Then Exit Sub

        ' Outside select mode, Enter and double-click open the edit form instead.
        If btnSelect.Visible Then
            SetT2042Code()
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            Edit()
        End If

    End Sub

End Class
