''' <summary>
''' Shows a picker dialog that lists commodities by ID and description in a grid and, once closed
''' with OK, exposes the chosen ID through SelectedCommodityId. InitializeFormReAllocate first fills
''' the exclusion table with one ID and then runs InitializeForm, which sets captions, builds the
''' columns and fills the grid from the full commodity list. FormClosing reads the ID from the
''' current row, and a double-click closes the dialog as OK.
''' </summary>
Friend Class frmCommodityPickerMerge
    Implements IAEForm

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Values index the grid columns, so their order must match the agxAddCol calls in FormatGrid.
    ''' </summary>
    Private Enum menmCols
        intID
        intName
    End Enum

    Private mlstCommodities As List(Of clsGXCommodities)
    ''' <summary>
    ''' Only the presence of a commodity ID as a key matters. The table stays empty unless
    ''' InitializeFormReAllocate ran.
    ''' </summary>
    Private mhshKeysToExclude As New Hashtable
    ''' <summary>
    ''' Stays empty when the dialog closes without OK or with no current row.
    ''' </summary>
    Private mstrCommodityId As String
    Private mblnReAllocate As Boolean = False

#End Region

    Public ReadOnly Property SelectedCommodityId() As String
        Get
            Return mstrCommodityId
        End Get
    End Property

    ''' <summary>
    ''' Must be called in place of InitializeForm, because FillGrid reads the exclusion table.
    ''' </summary>
    Public Function InitializeFormReAllocate(strCommodityId As String) As Boolean
        mblnReAllocate = True
        mhshKeysToExclude = New Hashtable
        mhshKeysToExclude.Add(strCommodityId, True)
        Return InitializeForm()
    End Function

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        '----------------------------------------------------------------------------------
        '   Purpose:    Initialize grid.
        '
        '   Returns:    True if no errors. 
        '----------------------------------------------------------------------------------

        AESetupBase(Me)
        SetGuiStrings()
        FormatGrid()
        FillGrid()
        AESetupResize()

        Return True
    End Function

    Private Sub SetGuiStrings()
        Text = utlMsg.GetString(-1134469900, "", "", "") 'Choose Commodity
        lblCommoditiesHeader.agxText = utlMsg.GetString(-684948648, "", "", "") 'Choose Commodities
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "") '&Cancel
        btnOk.Text = utlMsg.GetString(1882883125, "", "", "") '&OK
    End Sub

    Private Sub FormatGrid()
        With Me.flxList

            .agxInitializeGrid()
            .agxSetKeyActionEnterOff()
            .agxSetKeyActionTabOff()
            .agxSetFixedRows(0)
            .agxSetRowCount(0)
            .agxExtendLastCol = True
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 135, True)

            .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        End With
    End Sub

    Private Sub FillGrid()

        mlstCommodities = mgrGXCommodities.GetListAll
        Me.flxList.agxRedrawOff()
        Me.flxList.agxClearRows()
        Dim intRow As Integer = Me.flxList.agxFirstRow
        For Each ocmo As clsGXCommodities In mlstCommodities
            ' For example, when reallocating C1 from the list C1, C2, C3, only C2 and C3 get rows.
            If Not mhshKeysToExclude.ContainsKey(ocmo.CommodityID) Then
                Me.flxList.agxAddRow()
                Me.flxList(intRow, menmCols.intID) = ocmo.CommodityID
                Me.flxList(intRow, menmCols.intName) = ocmo.Description
                ' Advances only for rows actually added, so excluded commodities leave no gaps.
                intRow += 1
            End If
        Next

        If Me.flxList.agxRowCount > 0 Then
            Me.flxList.agxSelect(0, menmCols.intName, False)
        End If
        Me.flxList.agxRedrawOn()

    End Sub

    Private Sub frmCommodityPicker_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The Row check covers an empty grid, where no row is current.
        If Me.DialogResult = Windows.Forms.DialogResult.OK AndAlso flxList.Row >= 0 Then
            mstrCommodityId = CStr(flxList(flxList.Row, menmCols.intID))
        Else
            mstrCommodityId = String.Empty
        End If
    End Sub

    Private Sub flxList_agxDoubleClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.agxDoubleClick
        ' On a modal form, setting DialogResult closes it, so FormClosing then captures the ID.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
