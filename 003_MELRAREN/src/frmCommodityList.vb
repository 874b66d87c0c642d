' Lists every commodity returned by mgrGXCommodities.GetListAll in a two-column read-only grid and
' lets the user add, edit, delete or merge them. InitializeForm must run before the form is shown.
' It wires dirty tracking, sets captions, builds the columns and fills the rows, and it returns
' False after recording any exception in glbError. Each action opens a dialog or asks for
' confirmation, calls the manager, and then patches only the affected grid row instead of
' reloading the whole list. Enable runs again after each row change so that the buttons match the
' row count.
Partial Friend Class frmCommodityList
    Inherits frmBase

    ''' <summary>
    ''' The values serve as grid column indexes and as positions in the comma-separated header
    ''' string, so their order must match both.
    ''' </summary>
    Public Enum menmCols
        CommodityId
        Description
    End Enum

    Private mobjDirtyHelper As New DirtyHelperNew
    ''' <summary>
    ''' This stays True until InitializeForm reaches its last step, so an exception during setup
    ''' leaves it True.
    ''' </summary>
    Private mblnLoading As Boolean = True

    Public Function InitializeForm() As Boolean


        Try

            mobjDirtyHelper.CreateEvents(Me)
            Call AESetupBase(Me)
            Call SetGuiStrings()
            Call FormatGrid()
            Call FillGrid()
            Call Enable()

            Call AESetupResize()
            mblnLoading = False

        Catch ex As Exception
            Call glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(utlMsgBase.frmCommodityList.Title, "", "", "")
        btnAdd.Text = utlMsg.GetString(utlMsgBase.Common.ButtonAdd, "", "", "")
        btnClose.Text = utlMsg.GetString(utlMsgBase.Common.ButtonClose, "", "", "")
        btnDelete.Text = utlMsg.GetString(utlMsgBase.Common.ButtonDelete, "", "", "") & "..."
        btnEdit.Text = utlMsg.GetString(utlMsgBase.Common.ButtonEdit, "", "", "")
        btnMerge.Text = utlMsg.GetString(utlMsgBase.Common.ButtonMerge, "", "", "") & "..."
    End Sub

    Private Sub FormatGrid()
        ' The header text is a single message split on commas, so it needs at least two parts,
        ' with the ID heading first.
        Dim strHeaders() As String = Split(utlMsg.GetString(utlMsgBase.frmCommodityList.flxMain, "", "", ""), ",")

        With flxMain
            .agxInitializeGrid()
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strHeaders(menmCols.CommodityId), 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strHeaders(menmCols.Description), 208, True)
            ' The ID column is given width 10 and the description 208, and ExtendLastCol lets the
            ' description take any remaining width.
            .ExtendLastCol = True
        End With

    End Sub

    Private Sub FillGrid()
        With flxMain
            Dim intRow As Integer
            Dim objRectangles As clsGXCommodities
            ' Redraw is turned off during the bulk add and turned back on before the first row is
            ' selected, so the grid repaints once.
            .agxRedrawOff()
            .agxClearRows()

            For Each objRectangles In mgrGXCommodities.GetListAll()
                intRow = .agxAddRow
                FillRow(intRow, objRectangles)
            Next

            .agxRedrawOn()
            .agxSelect(.agxFirstRow, 1, False)

        End With
        Call Enable()
    End Sub

    Private Sub FillRow(ByVal intRow As Integer, ByVal obj As clsGXCommodities)
        With flxMain
            .Item(intRow, menmCols.CommodityId) = obj.CommodityID
            .Item(intRow, menmCols.Description) = obj.Description
        End With
    End Sub

    ''' <summary>
    ''' Edit and Delete act on the selected row, so they need at least one row. Merge needs a source
    ''' and a different target, so it needs two. With exactly one row, for example, only Merge is
    ''' disabled.
    ''' </summary>
    Private Sub Enable()
        If flxMain.agxRowCount > 0 Then
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

        If flxMain.agxRowCount > 1 Then
            btnMerge.Enabled = True
        Else
            btnMerge.Enabled = False
        End If
    End Sub

    Private Sub CommodityList_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        flxMain.Focus()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Edit()
    End Sub


    Private Sub flxMain_DoubleClick(sender As Object, e As EventArgs) Handles flxMain.DoubleClick
        'This handles DoubleClick instead of CellDoubleClick - keeps event going if 
        'double clicking on something other than a cell
        'Needed for columns being resized inadvertantly trigger CellDoubleClick event
        If flxMain.Rows.Count <> 1 Then
            Call Edit()
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Add()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Delete()
    End Sub

    Private Sub btnMerge_Click(sender As Object, e As EventArgs) Handles btnMerge.Click
        Me.Merge()
    End Sub

    Private Sub Edit()
        ' The ID is captured before the dialog opens because the grid is searched for that ID
        ' afterwards, rather than reusing the row index.
        Dim commodityId As String = CStr(flxMain(flxMain.Row, menmCols.CommodityId))
        Dim frmEdit As New frmCommodityEdit
        If Not frmEdit.InitializeForm(commodityId) Then
            glbError.ShowError()
            Exit Sub
        End If

        If frmEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'Find correct Row
            Dim intRow As Integer
            ' This is a linear scan by ID, and only the first matching row is refreshed with the
            ' edited object.
            For intRow = flxMain.agxFirstRow To flxMain.agxLastRow
                If commodityId = CStr(flxMain(intRow, menmCols.CommodityId)) Then
                    FillRow(intRow, frmEdit.Commodity)
                    Exit For
                End If
            Next
        End If
    End Sub

    Private Sub Add()
        Dim frmEdit As New frmCommodityEdit
        If Not frmEdit.InitializeForm Then
            glbError.ShowError()
            Exit Sub
        End If

        If frmEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The new commodity is appended at the end rather than sorted into place. Enable then
            ' runs because the row count grew.
            FillRow(flxMain.agxAddRow(), frmEdit.Commodity)
            Call Enable()
        End If
    End Sub

    Private Sub Delete()
        ' Any answer other than No continues with the delete.
        If utlMsg.ShowConfirmation(1521279602, "", "", "") <> Windows.Forms.DialogResult.No Then
            Dim commodityId As String
            commodityId = CStr(flxMain(flxMain.Row, menmCols.CommodityId))
            ' If the manager reports failure, the row stays in the grid and the recorded error is
            ' shown.
            If mgrGXCommodities.DeleteCommodity(commodityId) = False Then
                glbError.ShowError()
                Exit Sub
            End If
            flxMain.agxRemoveRow(flxMain.Row)
            Call Enable()
        End If
    End Sub


    Private Sub Merge()

        ' The selected row's code is the one merged away. The picker is initialised with it, and
        ' it is passed as the first argument to Merge.
        Dim strCode As String = CStr(flxMain(flxMain.Row, menmCols.CommodityId))
        Dim strReplaceCode As String = String.Empty

        If utlMsg.ShowConfirmation(76743337, "", "", "") <> Windows.Forms.DialogResult.No Then

            Dim frmPickerMerge As New frmCommodityPickerMerge
            If Not frmPickerMerge.InitializeFormReAllocate(strCode) Then
                glbError.ShowError()
                Exit Sub
            End If

            If frmPickerMerge.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The source row is removed only after the manager reports success. The target row
                ' is left as it is displayed.
                If Not mgrGXCommodities.Merge(strCode, frmPickerMerge.SelectedCommodityId) Then
                    glbError.ShowError()
                    Exit Sub
                End If

                flxMain.agxRemoveRow(flxMain.Row)
                Call Enable()

            End If
        End If
    End Sub

End Class
