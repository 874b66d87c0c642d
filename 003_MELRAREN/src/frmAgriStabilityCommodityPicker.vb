''' <summary>
''' Dialog that lets the user tick one or more AgriStability commodities of a given type from a grid
''' filtered by province. The caller first calls the typed InitializeForm, which reads the saved
''' province preference, builds the grid and fills it from the built-in commodity list. Changing the
''' province combo reloads the grid. Each row carries its position in the loaded list, so checked
''' rows can be mapped back after sorting. When the form closes with OK, the checked rows are copied
''' into the list exposed by SelectedItems.
''' </summary>
Friend Class frmAgriStabilityCommodityPicker
    Implements IAEForm


    ''' <summary>
    ''' Grid column order, used directly as column indices; it matches the four columns added in
    ''' FormatGrid.
    ''' </summary>
    Private Enum menmCols
        Index
        Search
        Description
        Code
    End Enum

    ''' <summary>
    ''' Holds the commodities loaded by the latest FillGrid, and grid rows refer back to it by
    ''' position through the Index column.
    ''' </summary>
    Private mlstAgriStabilityCommoditiesAll As List(Of clsGXAgriStabilityCommodities)
    ''' <summary>
    ''' Filled only when the form closes with OK, and the caller reads it through SelectedItems.
    ''' </summary>
    Private mlstAgriStabilityCommoditiesSelected As New List(Of clsGXAgriStabilityCommodities)

    Private mintCommodityType As mgrGXStatic.genmAgriStabilityCommodityType
    Private mstrProvince As String
    ''' <summary>
    ''' True while InitializeForm sets up the controls, so that cboProvince_AEModified does not
    ''' reload the grid partway through setup.
    ''' </summary>
    Private mblnLoading As Boolean


    ReadOnly Property SelectedItems() As List(Of clsGXAgriStabilityCommodities)
        Get
            Return (mlstAgriStabilityCommoditiesSelected)
        End Get
    End Property

    ''' <summary>
    ''' Must be called before the form is shown. The province starts from the saved preference, and
    ''' the commodity type stays fixed for the life of the form.
    ''' </summary>
    Public Function InitializeForm(ByVal intCommodityType As mgrGXStatic.genmAgriStabilityCommodityType) As Boolean
        mblnLoading = True
        mintCommodityType = intCommodityType
        mstrProvince = mgrGXPreferences.Settings.AgriStabilityProvince

        AESetupBase(Me)

        ' Text typed in txtFilter is matched against the hidden Search column, which holds the
        ' code and description together.
        flxList.agxSetFilter(lblFilter, txtFilter, menmCols.Search)
        SetGuiStrings()
        LoadCombos()
        FormatGrid()
        FillGrid()

        mblnLoading = False
        Return (True)
    End Function

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        flxList.agxTurnOnHighlighting(btnAll, menmCols.Description)
    End Sub


    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Return (False)
    End Function


    Private Sub frmAgriStabilityCommodityPicker_Shown(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Shown
        txtFilter.Focus()
    End Sub

    Private Sub SetGuiStrings()
        Text = utlMsg.GetString(862330510, "", "", "")
        lblHeader.agxText = utlMsg.GetString(862330510, "", "", "")

        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
        btnOk.Text = utlMsg.GetString(1882883125, "", "", "")
        btnAll.Text = utlMsg.GetString(2143106574, "", "", "")
        lblProvince.Text = utlMsg.GetString(-680141762, "", "", "")


    End Sub

    Private Sub LoadCombos()
        cboProvince.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.Province), mstrProvince)
    End Sub

    Private Sub FormatGrid()
        With flxList
            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(1)
            .agxSetRowCount(1)
            .agxExtendLastCol = True

            .agxAddCol(agxFlexGrid.meStyle.iInteger, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iString, utlMsg.GetString(-833681142, "", "", ""), 420, True) 'Description
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(1092438993, "", "", ""), 50, True) 'Code
            .ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.Both
        End With
    End Sub

    Private Sub FillGrid()
        mlstAgriStabilityCommoditiesAll = mgrGXAgriStabilityCommodities.GetListBuiltIn(mstrProvince, mintCommodityType)

        With flxList
            Dim intRow As Integer

            .agxRedrawOff()
            .agxClearRows()
            intRow = flxList.agxFirstRow

            For Each objAgriStabilityItem As clsGXAgriStabilityCommodities In mlstAgriStabilityCommoditiesAll
                flxList.agxAddRow()
                ' Stored before sorting so each row keeps its list position; the item loaded third
                ' holds 2 wherever the sort later moves it.
                flxList(intRow, menmCols.Index) = mlstAgriStabilityCommoditiesAll.IndexOf(objAgriStabilityItem)
                ' Joining code and description lets one filter text match either one; for example,
                ' code A1 with description Hay gives "A1,Hay".
                flxList(intRow, menmCols.Search) = objAgriStabilityItem.AgriStabilityCode & "," & objAgriStabilityItem.Description
                flxList(intRow, menmCols.Description) = objAgriStabilityItem.Description
                flxList(intRow, menmCols.Code) = objAgriStabilityItem.AgriStabilityCode
                ' Every row starts unchecked, and the check box lives in the Description cell.
                flxList.SetCellCheck(intRow, menmCols.Description, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
                intRow += 1
            Next

            flxList.agxSort(C1.Win.C1FlexGrid.SortFlags.Descending, menmCols.Description)
            ' Row 0 is the fixed header, so a count above 1 means at least one commodity row
            ' exists to select.
            If (flxList.agxRowCount > 1) Then
                flxList.agxSelect(1, menmCols.Description, False)
            End If
            .agxRedrawOn()

        End With
    End Sub


    Private Sub frmAgriStabilityCommodityPicker_FormClosing(ByVal sender As Object, _
       ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Closing with Cancel or by any other route leaves the selected list untouched.
        If (DialogResult = Windows.Forms.DialogResult.OK) Then
            UpdateSelectedItems()
        End If
    End Sub


    ''' <summary>
    ''' Collects the checked rows by reading each row's Index cell back into the full commodity
    ''' list, so the grid's sort order does not affect which items are returned.
    ''' </summary>
    Private Sub UpdateSelectedItems()
        If (flxList.agxRowCount = 0) Then Exit Sub

        For intRow As Integer = flxList.agxFirstRow To flxList.agxLastRow
            If (flxList.agxGetCellCheck(intRow, menmCols.Description) = C1.Win.C1FlexGrid.CheckEnum.Checked) Then
                mlstAgriStabilityCommoditiesSelected.Add(mlstAgriStabilityCommoditiesAll(CInt(flxList(intRow, menmCols.Index))))
            End If
        Next

    End Sub

    ''' <summary>
    ''' A double-click picks the row by checking it and setting OK, which closes a modal dialog.
    ''' That close runs UpdateSelectedItems through FormClosing, so any rows already checked are
    ''' returned as well.
    ''' </summary>
    Private Sub flxList_agxDoubleClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.agxDoubleClick
        flxList.agxSetCellCheck(e.Row, menmCols.Description, C1.Win.C1FlexGrid.CheckEnum.Checked)
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' A new province replaces the loaded list and rebuilds the grid, discarding any checks made so
    ''' far.
    ''' </summary>
    Private Sub cboProvince_AEModified(sender As Object, e As EventArgs) Handles cboProvince.AEModified
        If Not mblnLoading Then
            mstrProvince = cboProvince.AEValue
            FillGrid()
        End If
    End Sub
End Class
