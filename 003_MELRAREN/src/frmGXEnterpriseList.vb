''' <summary>
''' The enterprises (profit centres) of the data file: lists them and adds, edits, deletes and
''' merges them through frmGXEnterpriseEdit, frmGXEnterprisePickerMerge and mgrGXEnterprises.
''' </summary>
Partial Friend Class frmGXEnterpriseList
    Inherits frmBase
    Implements IAEForm

    ''' <summary>
    ''' Grid column indices, in the order of the agxAddCol calls in FormatGrid.
    ''' </summary>
    Public Enum menmCols
        ''' <summary>
        ''' Hidden column (width 10, not visible) whose value CurrentEnterprise and FillGrid use to
        ''' match a row back to its enterprise.
        ''' </summary>
        EnterpriseID
        Description
        IsActive
    End Enum

    Private mlstEnterprises As List(Of clsGXEnterprises)

    ''' <summary>
    ''' Steps run in order: FormatGrid must build the columns before FillGrid writes to them by
    ''' menmCols index. A thrown exception is recorded in glbError.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        Try
            AESetupBase(Me)
            SetGuiStrings()
            FormatGrid()
            FillGrid()
            AESetupResize()

        Catch ex As Exception
            glbError.SetError(ex, -1, Me.Name, "", "")
            ' Callers show glbError when this returns False.
            Return False
        End Try
        Return True

    End Function

#Region "Private - Form"

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(-583277064, "", "", "") 'Enterprises
        btnAdd.Text = utlMsg.GetString(utlMsgBase.Common.ButtonAdd, "", "", "")
        btnEdit.Text = utlMsg.GetString(utlMsgBase.Common.ButtonEdit, "", "", "")
        btnDelete.Text = utlMsg.GetString(utlMsgBase.Common.ButtonDelete, "", "", "") & "..."
        btnMerge.Text = utlMsg.GetString(utlMsgBase.Common.ButtonMerge, "", "", "") & "..."
        btnClose.Text = utlMsg.GetString(utlMsgBase.Common.ButtonClose, "", "", "")
    End Sub

    Private Sub FormatGrid()
        With flxMain
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetRowCount(0)
            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
            ' Column order here must match menmCols: the hidden ID column first, then Description,
            ' then the read-only IsActive checkbox.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.Business.EnterpriseColumnHeader, "", "", ""), 240, True)
            .agxAddCol(agxFlexGrid.meStyle.iCheckBoxReadOnly, utlMsg.GetString(utlMsgBase.Reports.RptActive, "", "", ""), 60, True)
            .agxExtendLastCol = True
        End With
    End Sub

    ''' <summary>
    ''' Reloads every enterprise, active or not, and selects strEnterpriseID when it is listed.
    ''' </summary>
    Private Sub FillGrid(Optional ByVal strEnterpriseID As String = "")

        ' The grid shows these in the order the manager returns them; nothing here sorts them.
        mlstEnterprises = mgrGXEnterprises.GetListAll()

        With flxMain
            .agxRedrawOff()
            .agxClearRows()
            For Each objEnterprise As clsGXEnterprises In mlstEnterprises
                ' agxAddRow returns the new row's index, which FillRow fills.
                FillRow(.agxAddRow(), objEnterprise)
            Next
            .agxRedrawOn()

            ' With no rows, no selection is attempted. Otherwise the first row is selected first,
            ' so it stays current when strEnterpriseID matches no row.
            If .agxRowCount > 0 Then
                .agxSelect(.agxFirstRow, menmCols.Description, False)
                For intRow As Integer = .agxFirstRow To .agxLastRow
                    If CStr(.Item(intRow, menmCols.EnterpriseID)) = strEnterpriseID Then
                        .agxSelect(intRow, menmCols.Description, True)
                        Exit For
                    End If
                Next
            End If
        End With

        ' Run after every refill so the buttons follow the new row count, e.g. deleting down to
        ' one enterprise turns Merge off.
        Enable()

    End Sub

    Private Sub FillRow(ByVal intRow As Integer, ByVal obj As clsGXEnterprises)
        With flxMain
            .Item(intRow, menmCols.EnterpriseID) = obj.EnterpriseID
            .Item(intRow, menmCols.Description) = obj.Description
            .Item(intRow, menmCols.IsActive) = obj.IsActive
        End With
    End Sub

    Private Sub Enable()
        ' Edit and Delete act on the current row; Merge needs a second enterprise to merge into.
        btnEdit.Enabled = flxMain.agxRowCount > 0
        btnDelete.Enabled = flxMain.agxRowCount > 0
        ' Example: two rows enable Merge; one row disables it, because the picker leaves out the
        ' current enterprise and would offer nothing.
        btnMerge.Enabled = flxMain.agxRowCount > 1
    End Sub

    ''' <summary>
    ''' The enterprise of the current row, or Nothing when the grid is empty.
    ''' </summary>
    Private Function CurrentEnterprise() As clsGXEnterprises
        If flxMain.agxRowCount = 0 OrElse flxMain.Row < flxMain.agxFirstRow Then Return Nothing
        ' The lookup uses mlstEnterprises from the last FillGrid, not a fresh read, so the result
        ' reflects the data as of the last refresh.
        Dim strID As String = CStr(flxMain(flxMain.Row, menmCols.EnterpriseID))
        Return mlstEnterprises.Find(Function(x) x.EnterpriseID = strID)
    End Function

#End Region

#Region "Private - Actions"

    ''' <summary>
    ''' A form with Enterprise left unset adds a new enterprise. After OK its Enterprise carries the
    ''' saved record, so FillGrid can select the new row.
    ''' </summary>
    Private Sub Add()
        Dim frmEdit As New frmGXEnterpriseEdit
        If frmEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FillGrid(frmEdit.Enterprise.EnterpriseID)
        End If
    End Sub

    Private Sub Edit()
        Dim objEnterprise As clsGXEnterprises = CurrentEnterprise()
        If objEnterprise Is Nothing Then Exit Sub

        ' The form edits a copy, so a cancelled edit leaves the listed enterprise as it was.
        Dim frmEdit As New frmGXEnterpriseEdit
        frmEdit.Enterprise = objEnterprise.Clone()
        If frmEdit.ShowDialog() = Windows.Forms.DialogResult.OK Then
            FillGrid(frmEdit.Enterprise.EnterpriseID)
        End If
    End Sub

    Private Sub Delete()
        Dim objEnterprise As clsGXEnterprises = CurrentEnterprise()
        If objEnterprise Is Nothing Then Exit Sub

        ' An enterprise that still carries account splits gets the stronger warning: its splits go
        ' with it.
        Dim intMessage As Integer = utlMsgBase.Enterprise.ConfirmDelete
        ' The check runs before the prompt so the message can be chosen; it does not change what
        ' DeleteEnterprise does.
        If mgrGXEnterprises.HasNonZeroSplits(objEnterprise.EnterpriseID) Then
            intMessage = utlMsgBase.Enterprise.ConfirmDeleteHasSplits
        End If

        ' Only a No answer stops the delete; any other result goes ahead.
        If utlMsg.ShowConfirmation(intMessage, "", "", "") <> Windows.Forms.DialogResult.No Then
            If Not mgrGXEnterprises.DeleteEnterprise(objEnterprise) Then
                glbError.ShowError()
                Exit Sub
            End If
            ' Called without an ID, so after a delete the first remaining row is selected.
            FillGrid()
        End If
    End Sub

    ''' <summary>
    ''' Moves the current enterprise's account splits onto another enterprise, then deletes it.
    ''' </summary>
    Private Sub Merge()
        Dim objEnterprise As clsGXEnterprises = CurrentEnterprise()
        If objEnterprise Is Nothing Then Exit Sub

        If utlMsg.ShowConfirmation(utlMsgBase.Enterprise.ConfirmMerge, "", "", "") <> Windows.Forms.DialogResult.No Then

            ' Keyed by ID with the description as value; the picker is given this table so the
            ' enterprise being merged away cannot be chosen as its own target.
            Dim hshExclude As New Hashtable
            hshExclude.Add(objEnterprise.EnterpriseID, objEnterprise.Description)

            Dim frmPickerMerge As New frmGXEnterprisePickerMerge
            If Not frmPickerMerge.InitializeFormReAllocate(hshExclude) Then
                glbError.ShowError()
                Exit Sub
            End If

            ' Both OK and a non-empty selection are required; the merge never runs with no target.
            If frmPickerMerge.ShowDialog() = Windows.Forms.DialogResult.OK AndAlso frmPickerMerge.SelectedEnterpriseID <> String.Empty Then
                If Not mgrGXEnterprises.MergeEnterprises(objEnterprise, frmPickerMerge.SelectedEnterpriseID) Then
                    glbError.ShowError()
                    Exit Sub
                End If
                ' The target enterprise is reselected, since the merged one no longer exists after
                ' the merge.
                FillGrid(frmPickerMerge.SelectedEnterpriseID)
            End If
        End If
    End Sub

#End Region

#Region "Control Events"

    Private Sub frmGXEnterpriseList_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        flxMain.Focus()
    End Sub

    ''' <summary>
    ''' Each button handler returns focus to the grid afterwards, so Enter and the arrow keys keep
    ''' working on the list.
    ''' </summary>
    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        Add()
        flxMain.Focus()
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        Edit()
        flxMain.Focus()
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        Delete()
        flxMain.Focus()
    End Sub

    Private Sub btnMerge_Click(sender As Object, e As EventArgs) Handles btnMerge.Click
        Merge()
        flxMain.Focus()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub flxMain_DoubleClick(sender As Object, e As EventArgs) Handles flxMain.DoubleClick
        ' Rows.Count includes the heading row, so 1 means no enterprise to edit.
        If flxMain.Rows.Count > 1 Then Edit()
    End Sub

    Private Sub flxMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flxMain.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Handled stops the grid from moving to the next row on Enter; Edit itself exits when
            ' there is no current enterprise.
            e.Handled = True
            Edit()
        End If
    End Sub

#End Region

End Class
