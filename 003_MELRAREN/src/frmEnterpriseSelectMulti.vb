''' <summary>
''' Picks several of the active enterprises (the benchmarking reports' enterprise lists). The
''' caller's list is filled in place on OK, as frmAccountSelectMulti does with accounts.
''' </summary>
Friend Class frmEnterpriseSelectMulti
    Inherits frmBase

    ''' <summary>
    ''' Order must match the agxAddCol calls in GridFormat.
    ''' </summary>
    Public Enum menmCols
        ''' <summary>
        ''' The enterprise ID sits in the narrow read-only column. The description column also
        ''' carries the check box that every selection read and toggle uses.
        ''' </summary>
        intID
        intDescription
    End Enum

    ''' <summary>
    ''' The active enterprises, loaded once in InitializeForm. Grid rows follow this order, and
    ''' FormClosing maps checked IDs back to these objects.
    ''' </summary>
    Private mlstEnterprises As List(Of clsGXEnterprises)
    ''' <summary>
    ''' Holds the caller's list reference itself, so the Clear and Add calls in FormClosing change
    ''' the caller's list directly.
    ''' </summary>
    Private mlstEnterprisesSelected As List(Of clsGXEnterprises)
    ''' <summary>
    ''' The most enterprises that may be picked; below zero, any number.
    ''' </summary>
    Private mintMaxSelected As Integer = -1

    ''' <summary>
    ''' Must be called before the dialog is shown. The selected list must not be Nothing, because
    ''' GridFill calls Exists on it. The function returns True on every path.
    ''' </summary>
    Friend Function InitializeForm(ByRef lstEnterprisesSelected As List(Of clsGXEnterprises), ByVal intMaxSelected As Integer) As Boolean

        mlstEnterprisesSelected = lstEnterprisesSelected
        mintMaxSelected = intMaxSelected
        mlstEnterprises = mgrGXEnterprises.GetListActive()

        AESetupBase(Me)
        SetGuiStrings()
        ' Columns are defined before GridFill adds rows, since rows are written by the menmCols
        ' indexes.
        GridFormat()
        GridFill()
        AESetupResize()

        Return True

    End Function

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(-583277064, "", "", "") 'Enterprises
        lblHeader.agxText = utlMsg.GetString(-583277064, "", "", "")
        btnOk.Text = utlMsg.GetString(utlMsgBase.Common.ButtonOK, "", "", "")
        btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel, "", "", "")
        btnAll.Text = utlMsg.GetString(utlMsgBase.Common.ButtonAll, "", "", "")
    End Sub

    Private Sub GridFormat()
        With flxGrid
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            ' There is no header row, so every grid row stands for one enterprise.
            .agxSetFixedRows(0)
            .agxSetRowCount(0)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iString, "", 200, True)
            .agxExtendLastCol = True
        End With
    End Sub

    Private Sub GridFill()
        flxGrid.agxRedrawOff()
        flxGrid.agxClearRows()

        For Each objEnterprise As clsGXEnterprises In mlstEnterprises
            Dim intRow As Integer = flxGrid.agxAddRow()
            flxGrid(intRow, menmCols.intID) = objEnterprise.EnterpriseID
            flxGrid(intRow, menmCols.intDescription) = objEnterprise.Description
            ' Rows whose ID is already in the caller's list start checked. A selected enterprise
            ' that is no longer active gets no row, so it drops out of the list when OK rebuilds
            ' it.
            If mlstEnterprisesSelected.Exists(Function(x) x.EnterpriseID = objEnterprise.EnterpriseID) Then
                flxGrid.SetCellCheck(intRow, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Checked)
            Else
                flxGrid.SetCellCheck(intRow, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
            End If
        Next

        ' The first row is selected only when one exists, so an empty enterprise list selects
        ' nothing.
        If flxGrid.agxRowCount > 0 Then flxGrid.agxSelect(flxGrid.agxFirstRow, menmCols.intDescription, False)
        flxGrid.agxRedrawOn()
    End Sub

    ''' <summary>
    ''' Returns checked row indexes in grid order. FormClosing uses the count for the maximum check
    ''' and the rows to rebuild the list.
    ''' </summary>
    Private Function CheckedRows() As List(Of Integer)
        Dim lst As New List(Of Integer)
        For intRow As Integer = flxGrid.agxFirstRow To flxGrid.agxLastRow
            If flxGrid.agxGetCellCheck(intRow, menmCols.intDescription) = C1.Win.C1FlexGrid.CheckEnum.Checked Then lst.Add(intRow)
        Next
        Return lst
    End Function

    ''' <summary>
    ''' Clicking any cell in a row flips that row's check.
    ''' </summary>
    Private Sub flxGrid_agxClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxGrid.agxClick
        If flxGrid.agxGetCellCheck(e.Row, menmCols.intDescription) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
            flxGrid.agxSetCellCheck(e.Row, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
        Else
            flxGrid.agxSetCellCheck(e.Row, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Checked)
        End If
    End Sub

    ''' <summary>
    ''' Checks every unchecked row; only when all were checked already does it uncheck them all.
    ''' </summary>
    Private Sub btnAll_Click(sender As Object, e As EventArgs) Handles btnAll.Click
        ' Example: with 5 rows and 2 checked, one click checks the other 3. The next click finds
        ' none unchecked and unchecks all 5.
        Dim intChecked As Integer = 0
        For intRow As Integer = flxGrid.agxFirstRow To flxGrid.agxLastRow
            If flxGrid.GetCellCheck(intRow, menmCols.intDescription) = C1.Win.C1FlexGrid.CheckEnum.Unchecked Then
                flxGrid.SetCellCheck(intRow, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Checked)
                intChecked += 1
            End If
        Next
        If intChecked = 0 Then
            For intRow As Integer = flxGrid.agxFirstRow To flxGrid.agxLastRow
                flxGrid.SetCellCheck(intRow, menmCols.intDescription, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills the caller's list with the checked enterprises; more than the maximum keeps the dialog
    ''' open with the list untouched.
    ''' </summary>
    Private Sub frmEnterpriseSelectMulti_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancel, or closing without OK, leaves the caller's list as it was.
        If Me.DialogResult <> DialogResult.OK Then Exit Sub

        Dim lstRows As List(Of Integer) = CheckedRows()
        ' With a maximum of 3, checking 4 rows shows the message and keeps the dialog open, while
        ' 3 rows pass. A maximum of 0 allows only an empty selection.
        If mintMaxSelected >= 0 AndAlso lstRows.Count > mintMaxSelected Then
            utlMsg.ShowMessage(utlMsgBase.Reports.ErMaxEnterpriseExceeded, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            e.Cancel = True
            Exit Sub
        End If

        mlstEnterprisesSelected.Clear()
        For Each intRow As Integer In lstRows
            Dim strID As String = CStr(flxGrid(intRow, menmCols.intID))
            ' The object added is the matching instance from the active list, not the one the
            ' caller passed in.
            mlstEnterprisesSelected.Add(mlstEnterprises.Find(Function(x) x.EnterpriseID = strID))
        Next
    End Sub

End Class
