''' <summary>
''' A dialog that lists the built-in codes for one account type as check-box rows and hands back the
''' codes the user ticked. InitializeForm with an account type must be called to load the grid; the
''' parameterless interface version does nothing. Each row keeps its item's position in the full
''' list in a hidden column. When the dialog closes with OK, the checked rows are mapped back
''' through that position into SelectedItems. A click toggles a row, a double-click checks it and
''' closes with OK, and the All button checks every row or, if all were already checked, unchecks
''' them.
''' </summary>
Friend Class frmT2042CodePicker
    Implements IAEForm

#Region "Enums"
    ''' <summary>
    ''' The enum values are used as grid column numbers, so their order must match the order in
    ''' which FormatGrid adds the columns.
    ''' </summary>
    Private Enum menmCols
        Index
        CodeString
    End Enum
#End Region

#Region "Member Vars"
    ''' <summary>
    ''' Loaded by FillGrid, and the grid rows refer back into it by position.
    ''' </summary>
    Private mlstT2042CodesAll As List(Of clsGXT2042Codes)
    ''' <summary>
    ''' Items are added only when the form closes with OK.
    ''' </summary>
    Private mlstT2042CodesSelected As New List(Of clsGXT2042Codes)

    Private mstrAccountType As String
#End Region

#Region "Properties"
    ''' <summary>
    ''' Returns the form's own list, which stays empty unless the dialog closed with OK.
    ''' </summary>
    Public ReadOnly Property SelectedItems() As List(Of clsGXT2042Codes)
        Get
            Return mlstT2042CodesSelected
        End Get
    End Property
#End Region

#Region "Form Events"
    ''' <summary>
    ''' The account type must be stored before FillGrid reads it, and FormatGrid must create the
    ''' columns before FillGrid writes any cells.
    ''' </summary>
    Public Function InitializeForm(ByVal strAccountType As String) As Boolean
        'Setup
        mstrAccountType = strAccountType
        Me.AESetupBase(Me)

        'Format controls
        flxList.agxSetFilter(lblFilter, txtFilter, 1, -1)
        SetGuiStrings()
        FormatGrid()
        FillGrid()
        Me.AESetupResize()

        Return True
    End Function
    ''' <summary>
    ''' Returns False and does no setup, so the form cannot be prepared through the interface alone.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Return False
    End Function
    Private Sub SetGuiStrings()

        Me.Text = utlMsg.GetString(utlMsgBase.frmT2042CodePicker.Title, "", "", "")
        lblHeader.agxText = utlMsg.GetString(utlMsgBase.frmT2042CodePicker.Title, "", "", "")
        btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel, "", "", "")
        btnOk.Text = utlMsg.GetString(utlMsgBase.Common.ButtonOK, "", "", "")
        btnAll.Text = utlMsg.GetString(utlMsgBase.Common.ButtonAll, "", "", "")

    End Sub

    Private Sub FormatGrid()
        With flxList
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(0)
            .agxSetRowCount(0)
            .agxExtendLastCol = True

            'Fixed (hidden) columns
            .agxAddCol(agxFlexGrid.meStyle.iInteger, "", 10, False)   'menmCols.Index

            ' This column holds both the code text and the check box that every selection handler
            ' reads.
            .agxAddCol(agxFlexGrid.meStyle.iString, "", 80, True)   'menmCols.CodeString

        End With
    End Sub

    Private Sub FillGrid()
        'Get all codes
        mlstT2042CodesAll = mgrGXT2042Codes.GetListBuiltInByAccountType(mstrAccountType)
        With flxList
            .agxRedrawOff()
            .agxClearRows()

            Dim iRow As Integer = .agxFirstRow
            For Each objItem As clsGXT2042Codes In mlstT2042CodesAll
                .agxAddRow()
                ' The stored position lets UpdateSelectedItems find the right object even after
                ' filtering or sorting moves rows; for example, the third code gets 2.
                flxList.Item(iRow, menmCols.Index) = mlstT2042CodesAll.IndexOf(objItem)
                flxList.Item(iRow, menmCols.CodeString) = objItem.CodeString
                .SetCellCheck(iRow, menmCols.CodeString, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                iRow += 1
            Next objItem

            ' With no codes there is no row 0, so the selection is skipped.
            If flxList.agxRowCount > 0 Then
                .agxSelect(0, menmCols.CodeString, False)
            End If

            .agxRedrawOn()
        End With
    End Sub

    'User clicks OK
    Private Sub frmT2042CodePicker_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel or any other result leaves SelectedItems empty.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then UpdateSelectedItems()
    End Sub
#End Region

#Region "Select Item"
    'Updates the selected items from the list
    Private Sub UpdateSelectedItems()
        If flxList.agxRowCount <> 0 Then
            With flxList
                Dim iRow As Integer
                For iRow = .agxFirstRow To .agxLastRow
                    If .agxGetCellCheck(iRow, menmCols.CodeString) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                        ' This turns the hidden index back into an object; for example, a checked
                        ' row storing 2 adds mlstT2042CodesAll(2).
                        mlstT2042CodesSelected.Add(mlstT2042CodesAll.Item(CInt(flxList.Item(iRow, menmCols.Index))))
                    End If
                Next iRow
            End With
        End If
    End Sub

    'Doubleclick event - select the row and close the form
    Private Sub flxList_agxDoubleClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.agxDoubleClick
        ' Setting DialogResult closes the form, which runs FormClosing, so this row is returned
        ' along with any rows already checked.
        flxList.agxSetCellCheck(e.Row, menmCols.CodeString, C1.Win.C1FlexGrid.CheckEnum.Checked)
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    'Click event - check / uncheck the list item
    Private Sub flxList_agxClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.agxClick
        If flxList.agxGetCellCheck(e.Row, menmCols.CodeString) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
            flxList.agxSetCellCheck(e.Row, menmCols.CodeString, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
        Else
            flxList.agxSetCellCheck(e.Row, menmCols.CodeString, C1.Win.C1FlexGrid.CheckEnum.Checked)
        End If
    End Sub

    'Check/uncheck all
    Private Sub btnAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAll.Click
        CheckAll()
    End Sub

    'Checks all items in the list, or unchecks them all if all were checked
    Private Sub CheckAll()

        'First, CHECK all items in the grid
        Dim intNumChecked As Integer

        With flxList
            'Check the unchecked items
            Dim intRow As Integer
            ' The first pass checks the unchecked rows and counts them, and that count decides
            ' whether the second pass runs.
            For intRow = .agxFirstRow To .agxLastRow
                If flxList.GetCellCheck(intRow, menmCols.CodeString) = C1.Win.C1FlexGrid.CheckEnum.Unchecked Then
                    flxList.SetCellCheck(intRow, menmCols.CodeString, C1.Win.C1FlexGrid.CheckEnum.Checked)
                    intNumChecked += 1
                End If
            Next intRow

        End With

        'If every item in the grid was already checked, the effect
        'of the All button should be to UNCHECK them all.
        If intNumChecked = 0 Then
            ' This runs only when nothing was unchecked; for example, with 5 rows all checked the
            ' count is 0 and all become unchecked, but with one unchecked the count is 1 and all
            ' stay checked.
            With flxList
                'Uncheck the checked items
                Dim intRow As Integer
                For intRow = .agxFirstRow To .agxLastRow
                    If flxList.GetCellCheck(intRow, menmCols.CodeString) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                        flxList.SetCellCheck(intRow, menmCols.CodeString, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                    End If
                Next intRow
            End With
        End If

    End Sub

#End Region
End Class
