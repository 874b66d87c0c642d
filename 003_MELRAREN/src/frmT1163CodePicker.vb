' Shows the built-in T1163 codes in a check-box grid and, when the dialog closes with OK, gathers
' the checked codes into SelectedItems. InitializeForm must run first: it sets up the filter and
' columns, then loads the full list into mlstT1163CodesAll. Each grid row stores its item's
' position in that list, so checked rows can be mapped back to objects. A click toggles a row's
' check, a double-click checks the row and accepts, and the All button checks every row or, if all
' are already checked, clears them.
Option Explicit On 
Option Strict On

Friend Class frmT1163CodePicker
    Inherits frmBase
    Implements IAEForm

#Region " Class Level Declarations "

    ''' <summary>
    ''' Column positions in flxList; Index keeps each row's position in mlstT1163CodesAll so a row
    ''' maps back to its object whatever the row's place in the grid.
    ''' </summary>
    Private Enum menmCols
        Index
        CodeString
    End Enum

    Private mlstT1163CodesAll As List(Of clsGXT1163Codes)
    ''' <summary>
    ''' Starts empty and is filled only by UpdateSelectedItems, so a dialog closed without OK
    ''' returns an empty list.
    ''' </summary>
    Private mlstT1163CodesSelected As New List(Of clsGXT1163Codes)

#End Region

#Region " Public Interface "
    ''' <summary>
    ''' Returns the same list instance the form fills when it closes with OK.
    ''' </summary>
    Public ReadOnly Property SelectedItems As List(Of clsGXT1163Codes)
        Get
            Return mlstT1163CodesSelected
        End Get
    End Property

#End Region

#Region " Form Setup "

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        AESetupBase(Me)

        flxList.agxSetFilter(lblFilter, txtFilter, menmCols.CodeString, -1)

        SetGuiStrings()
        FormatGrid()

        FillGrid()

        AESetupResize()

        Return True
    End Function

    Private Sub SetGuiStrings()

        Me.Text = utlMsg.GetString(-360779651, "", "", "")
        lblHeader.agxText = utlMsg.GetString(-360779651, "", "", "")

        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
        btnOk.Text = utlMsg.GetString(1882883125, "", "", "")
        btnAll.Text = utlMsg.GetString(2143106574, "", "", "")
    End Sub

    Private Sub FormatGrid()

        With flxList
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()

            .agxSetFixedRows(0)
            .agxSetRowCount(0)

            .agxExtendLastCol = True

            .agxAddCol(agxFlexGrid.meStyle.iInteger, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iString, "", 80, True)
        End With

    End Sub

    Private Sub FillGrid()
        ' The indexes written into the grid refer to this list instance, so UpdateSelectedItems
        ' must read from it and not from a fresh call.
        mlstT1163CodesAll = mgrGXT1163Codes.GetListAllBuiltIn()

        flxList.agxRedrawOff()
        flxList.agxClearRows()

        Dim row As Integer = flxList.agxFirstRow

        For Each objT1163Code As clsGXT1163Codes In mlstT1163CodesAll
            flxList.agxAddRow()
            ' IndexOf returns the first equal item, so two equal codes would both store the first
            ' one's index.
            flxList(row, CInt(menmCols.Index)) = mlstT1163CodesAll.IndexOf(objT1163Code)
            flxList(row, CInt(menmCols.CodeString)) = objT1163Code.CodeString
            flxList.SetCellCheck(row, CInt(menmCols.CodeString), C1.Win.C1FlexGrid.CheckEnum.Unchecked)

            row += 1
        Next

        ' Selects the first row only when one exists, so an empty list does not select a missing
        ' row.
        If flxList.agxRowCount > 0 Then
            flxList.agxSelect(0, CInt(menmCols.CodeString), False)
        End If

        flxList.agxRedrawOn()

    End Sub

#End Region 'Form Setup

#Region " Form Events "

    Private Sub frmT1163CodePicker_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only an OK close collects checked rows; any other close leaves SelectedItems as it was.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            UpdateSelectedItems()
        End If
    End Sub

    Private Sub UpdateSelectedItems()
        If flxList.agxRowCount = 0 Then
            Exit Sub
        End If


        ' Reads the stored Index column instead of using r, so the mapping holds even if rows are
        ' reordered.
        For r = flxList.agxFirstRow To flxList.agxLastRow
            If flxList.agxGetCellCheck(r, CInt(menmCols.CodeString)) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
                mlstT1163CodesSelected.Add(mlstT1163CodesAll(CInt(flxList(r, CInt(menmCols.Index)))))
            End If
        Next

    End Sub

    ''' <summary>
    ''' Only ever checks the row, never unchecks it. Setting DialogResult closes the form, and
    ''' FormClosing then collects this row together with any rows checked earlier.
    ''' </summary>
    Private Sub flxList_agxDoubleClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.agxDoubleClick
        flxList.agxSetCellCheck(e.Row, CInt(menmCols.CodeString), C1.Win.C1FlexGrid.CheckEnum.Checked)

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub flxList_agxClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.agxClick
        If flxList.agxGetCellCheck(e.Row, CInt(menmCols.CodeString)) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
            flxList.agxSetCellCheck(e.Row, CInt(menmCols.CodeString), C1.Win.C1FlexGrid.CheckEnum.Unchecked)
        Else
            flxList.agxSetCellCheck(e.Row, CInt(menmCols.CodeString), C1.Win.C1FlexGrid.CheckEnum.Checked)
        End If
    End Sub

    Private Sub btnAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAll.Click
        CheckAll()
    End Sub

    ''' <summary>
    ''' The first pass checks every unchecked row. Example: with 3 rows and 1 checked, it checks 2
    ''' and the count is 2, so the rows stay checked. Pressed again, the count is 0, so the second
    ''' pass clears all 3.
    ''' </summary>
    Private Sub CheckAll()

        Dim intCheckedCount As Integer

        For intIndex As Integer = flxList.agxFirstRow To flxList.agxLastRow
            If CInt(flxList.GetCellCheck(intIndex, CInt(menmCols.CodeString))) = CInt(C1.Win.C1FlexGrid.CheckEnum.Unchecked) Then
                flxList.SetCellCheck(intIndex, CInt(menmCols.CodeString), C1.Win.C1FlexGrid.CheckEnum.Checked)
                intCheckedCount += 1
            End If
        Next

        If intCheckedCount = 0 Then
            For intIndex As Integer = flxList.agxFirstRow To flxList.agxLastRow
                If CInt(flxList.GetCellCheck(intIndex, CInt(menmCols.CodeString))) = CInt(C1.Win.C1FlexGrid.CheckEnum.Checked) Then
                    flxList.SetCellCheck(intIndex, CInt(menmCols.CodeString), C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                End If
            Next
        End If

    End Sub

#End Region 'Form Events

End Class
