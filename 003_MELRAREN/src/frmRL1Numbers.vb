''' <summary>
''' A dialog edits a caller-supplied list of RL1 number objects in a grid with a number column and a
''' delete-button column. The list-taking InitializeForm stores the list, and the parameterless
''' overload then sets up the strings and the grid, loads the rows and clears the dirty flag. Each
''' edit must be exactly nine characters and must not match any other row. The delete column removes
''' a row after the user confirms. On closing, the pending edit is committed and blank rows block
''' the close; otherwise the same list object is cleared and rebuilt from the grid, so the caller
''' sees the result through its own reference.
''' </summary>
Friend Class frmRL1Numbers
    Implements IAEForm

    Enum meStyle
        iRL1Number
    End Enum

    Enum menmCols
        RL1Number
        DeleteButton
    End Enum

    Private mobjDirtyHelper As New DirtyHelperNew

    ''' <summary>
    ''' This is the caller's list instance, not a copy, so MapFromGrid's Clear and Add change what
    ''' the caller holds.
    ''' </summary>
    Private mlstRL1Numbers As List(Of clsGXEmployeeRL1Numbers)

    Public ReadOnly Property IsDirty() As Boolean
        Get
            Return mobjDirtyHelper.IsDirty
        End Get
    End Property

    Public Function InitializeForm(ByVal lstRL1Numbers As List(Of clsGXEmployeeRL1Numbers)) As Boolean

        mlstRL1Numbers = lstRL1Numbers
        ' The list must be set before this call because FillGrid iterates it. If it is Nothing,
        ' the For Each throws inside the Try, the error is logged and False is returned.
        Return InitializeForm()

    End Function

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        Try
            AESetupBase(Me)
            InitDirty()
            SetGuiStrings()
            FormatGrid()
            FillGrid()
            AESetupResize()
            ' Reset last so that only changes made after setup count toward IsDirty.
            mobjDirtyHelper.IsDirty = False
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

    Private Sub InitDirty()
        mobjDirtyHelper.CreateEvents(Me)
    End Sub

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(utlMsgBase.frmRL1Numbers.Title, "", "", "")
        btnAdd.Text = utlMsg.GetString(utlMsgBase.Common.ButtonAdd, "", "", "")
        btnClose.Text = utlMsg.GetString(utlMsgBase.Common.ButtonClose, "", "", "")
    End Sub

    Private Sub FormatGrid()
        With flxRL1Numbers
            .agxInitializeGrid()
            .agxSetFixedRows(0)
            .agxSetRowCount(0)
            .agxExtendLastCol = False
            .agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            .agxAddCol(agxFlexGrid.meStyle.iString, String.Empty, 100, True)
            .agxAddCol(agxFlexGrid.meStyle.iRedCrossButton, String.Empty, 0, True)

            Dim objStyle As C1.Win.C1FlexGrid.CellStyle = .Styles.Add(meStyle.iRL1Number.ToString)
            objStyle.DataType = GetType(String)
            objStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
            ' The nine-position mask lines up with the nine-character length check in
            ' ValidateEdit.
            objStyle.EditMask = "999999999; "
            .Cols(menmCols.RL1Number).Style = objStyle
        End With
    End Sub

    Private Sub FillGrid()
        With flxRL1Numbers

            .agxRedrawOff()

            .agxClearRows()
            For Each objRL1Number As clsGXEmployeeRL1Numbers In mlstRL1Numbers
                Me.AddRow(objRL1Number)
            Next

            .agxSelect(.agxFirstRow, 0, True)
            .agxRedrawOn()

        End With
    End Sub

    Private Sub FillGridRow(ByVal intRow As Integer, obj As clsGXEmployeeRL1Numbers)
        With flxRL1Numbers
            ' The null-conditional lets AddRow(Nothing) produce a row whose number cell is empty.
            .Item(intRow, menmCols.RL1Number) = obj?.RL1Number
            .Item(intRow, menmCols.DeleteButton) = agxFlexGrid.meGridButtonStates.Normal
        End With
    End Sub

    Private Sub AddRow(obj As clsGXEmployeeRL1Numbers)
        With flxRL1Numbers
            Dim intRow As Integer = .agxAddRow()
            Me.FillGridRow(intRow, obj)
            .agxSelect(intRow, 0, True)
            .Focus()
        End With
    End Sub

    Private Function MapFromGrid() As Boolean

        mlstRL1Numbers.Clear()

        With flxRL1Numbers
            ' Index takes the current grid row number, so rows renumber to their order at closing
            ' time, including after deletions.
            For i As Integer = .agxFirstRow To .agxLastRow
                Dim objRL1Number As New clsGXEmployeeRL1Numbers() With
                {
                    .Index = i,
                    .RL1Number = CStr(flxRL1Numbers.Item(i, menmCols.RL1Number))
                }
                mlstRL1Numbers.Add(objRL1Number)
            Next

        End With

    End Function

    Private Sub GridDeleteRow(ByVal intRow As Integer)
        With flxRL1Numbers
            ' The guard skips removal when the grid has no rows.
            If .agxRowCount > 0 Then
                .agxRemoveRow(intRow)
            End If
        End With
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        ' The new blank row gets no number, and FormClosing refuses to close until it is filled or
        ' deleted.
        AddRow(Nothing)
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub flxRL1Numbers_ValidateEdit(sender As Object, e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles flxRL1Numbers.ValidateEdit

        With flxRL1Numbers

            Dim strEditorText As String = flxRL1Numbers.Editor.Text.Trim
            ' The length is checked after trimming; for example, "12345678" has eight characters,
            ' so the edit is cancelled and the length error is shown.
            If strEditorText.Length <> 9 Then
                e.Cancel = True
                glbError.SetError(utlMsgBase.frmRL1Numbers.ErrLength, "", "", "")
                glbError.ShowError()
            Else
                For i As Integer = .agxFirstRow To .agxLastRow
                    ' The row being edited is skipped so that re-entering its own value is not
                    ' reported as a duplicate.
                    If i <> e.Row Then
                        ' Compares the trimmed editor text with each other row's stored value; the
                        ' first match cancels the edit.
                        If CStr(.Item(i, menmCols.RL1Number)) = strEditorText Then
                            e.Cancel = True
                            glbError.SetError(utlMsgBase.frmRL1Numbers.ErrDuplicate, "", "", "")
                            glbError.ShowError()
                            Exit For
                        End If
                    End If
                Next
            End If

        End With

    End Sub

    Private Sub frmRL1Numbers_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' If the pending edit can't be committed, for example because ValidateEdit rejects it, the
        ' close is cancelled.
        If flxRL1Numbers.agxCommitChange = False Then
            e.Cancel = True
            Exit Sub
        End If

        With flxRL1Numbers
            For i As Integer = .agxFirstRow To .agxLastRow
                ' A row added by the Add button and never filled stays empty here, so it stops the
                ' close with the length error.
                If String.IsNullOrWhiteSpace(CStr(.Item(i, menmCols.RL1Number))) Then
                    e.Cancel = True
                    glbError.SetError(utlMsgBase.frmRL1Numbers.ErrLength, "", "", "")
                    glbError.ShowError()
                    Exit Sub
                End If
            Next
        End With

        ' Reached only when every row has a value, so the caller's list is rebuilt only from a
        ' complete set.
        MapFromGrid()
    End Sub

    Private Sub flxRL1Numbers_MouseDown(sender As Object, e As MouseEventArgs) Handles flxRL1Numbers.MouseDown

        With flxRL1Numbers

            ' Acts on the grid's current column and row; deletion happens only on a Yes answer.
            If .Col = menmCols.DeleteButton Then
                If utlMsg.ShowConfirmation(utlMsgBase.Common.ConfirmDelete, "", "", "") = System.Windows.Forms.DialogResult.Yes Then
                    GridDeleteRow(.Row)
                End If
            End If

        End With

    End Sub

End Class
