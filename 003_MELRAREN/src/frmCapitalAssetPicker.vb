' Shows every capital asset in a read-only tree grid, filtered by whether it is still available
' for sale and grouped under class-number or tag nodes, and returns the chosen asset.
' InitializeForm runs setup in a fixed order, because FillGrid reads both the cached asset
' dictionary and the two combo values. FillGrid is the one rebuild path, run at start and whenever
' either combo changes. It refills rows from the cache, lets GroupGrid sort them and insert group
' nodes, then restores the selection. Enter, double-click or OK stores the asset in
' CapitalAssetSelected and sets DialogResult to OK.
Imports GARDENIA
Imports C1.Win.C1FlexGrid

Friend Class frmCapitalAssetPicker
    Inherits frmBase
    Implements IAEForm

    ''' <summary>
    ''' Member values are used directly as grid column indexes, so their order must match the order
    ''' of the agxAddCol calls in FormatGrid.
    ''' </summary>
    Private Enum menmCols
        Tree
        CapitalAssetID
        PurchaseDate
        ClassNumber
        Description
        Tag
        CCAScheduleID
    End Enum

    Private Enum menmFilter
        InPossession
        NotInPossession
    End Enum

    Private Enum menmGroupBy
        [Class]
        Tag
    End Enum

    Private Enum menmMode
        Add
        Edit
        Delete
        Split
    End Enum

    ''' <summary>
    ''' SelectCapitalAsset looks entries up by the CapitalAssetID text held in the grid, so the keys
    ''' are expected to be those IDs.
    ''' </summary>
    Private mdicCapitalAssets As Dictionary(Of String, clsGXCapitalAssets)
    ''' <summary>
    ''' Stays Nothing unless a row whose ID is found in the dictionary is chosen.
    ''' </summary>
    Private mobjCapitalAssetSelected As clsGXCapitalAssets
    Private Const mcintDefaultColWidth As Integer = 75

    Public ReadOnly Property CapitalAssetSelected As clsGXCapitalAssets
        Get
            Return mobjCapitalAssetSelected
        End Get
    End Property

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            AESetupBase(Me)
            SetGUIStrings()
            ' The data must be loaded, and the combos filled, before FillGrid runs, since it reads
            ' both.
            If Not GetData() Then Return False
            FormatGrid()
            LoadCombos()
            FillGrid()
            AESetupResize()
        Catch ex As Exception
            ' Errors are recorded through glbError and reported as False so the caller can abandon
            ' the form.
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub SetGUIStrings()
        Me.Text = utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.Title, "", "", "")
        lblFilter.agxText = utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.lblFilter, "", "", "")
        lblGroupBy.agxText = utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.lblGroupBy, "", "", "")
        btnSelect.Text = utlMsg.GetString(utlMsgBase.Common.ButtonOK, "", "", "")
        btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel, "", "", "")
    End Sub

    Private Function GetData() As Boolean
        mdicCapitalAssets = mgrGXCapitalAssets.GetDictionaryAll()
        Return True
    End Function

    Private Sub FormatGrid()

        With cflxMain
            .agxRedrawOff()
            .agxInitializeGrid()
            .agxSelectionMode = SelectionModeEnum.Row
            ' Column 0 carries the tree, so group node captions and expand lines draw there.
            .Tree.Column = menmCols.Tree
            .AllowMerging = AllowMergingEnum.Nodes
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 25, True)
            ' The ID column and the CCAScheduleID column are added invisible; they only carry keys
            ' for each row.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            .agxAddCol(agxFlexGrid.meStyle.iDateReadOnly, utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.ColumnHeaderPurchaseDate, "", "", ""), 100, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.ColumnHeaderClassNumber, "", "", ""), mcintDefaultColWidth, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.ColumnHeaderDescription, "", "", ""), 250, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.ColumnHeaderTag, "", "", ""), mcintDefaultColWidth, True)
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, 10, False)
            .agxExtendLastCol = True
            .agxRedrawOn()
        End With
    End Sub

    Private Sub LoadCombos()
        Dim lstFilters As New List(Of AEListItemInteger)
        lstFilters.Add(New AEListItemInteger(menmFilter.InPossession, utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.FilterInPossession, "", "", "")))
        lstFilters.Add(New AEListItemInteger(menmFilter.NotInPossession, utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.FilterNotInPossession, "", "", "")))
        ' Index 0 makes InPossession the starting filter; the group-by combo likewise starts on
        ' Class.
        cboFilter.AESetup(lstFilters, 0)

        Dim lstGroupBy As New List(Of AEListItemInteger)
        lstGroupBy.Add(New AEListItemInteger(menmGroupBy.[Class], utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.GroupByClass, "", "", "")))
        lstGroupBy.Add(New AEListItemInteger(menmGroupBy.Tag, utlMsg.GetString(utlMsgBase.frmCapitalAssetSetup.GroupByTag, "", "", "")))
        cboGroupBy.AESetup(lstGroupBy, 0)
    End Sub

    Private Sub FillGrid()
        With cflxMain
            Dim strCapitalAssetID As String = String.Empty
            Dim blnReselected As Boolean = False
            ' Remembers the current row's asset ID so the same asset can be reselected after the
            ' rebuild.
            If .agxRowCount > 0 AndAlso cflxMain.Row >= .agxFirstRow() Then
                strCapitalAssetID = CStr(cflxMain(cflxMain.Row, menmCols.CapitalAssetID))
            End If

            ' Detached so the row changes caused by clearing and refilling do not run Enable
            ' against a half-built grid; Enable runs once at the end instead.
            RemoveHandler cflxMain.RowColChange, AddressOf cflxMain_RowColChange
            .agxRedrawOff()
            .agxClearRows()
            'clear existing subtotals
            .Subtotal(AggregateEnum.Clear)

            If Not mdicCapitalAssets Is Nothing AndAlso mdicCapitalAssets.Count > 0 Then
                Dim blnIsCapitalAssetInPossession As Boolean
                For Each objCapitalAsset In mdicCapitalAssets.Values
                    ' Availability is queried again for each asset on every rebuild, so changing
                    ' the filter or grouping repeats these calls.
                    blnIsCapitalAssetInPossession = mgrGXCapitalAssets.IsAvailableForSale(objCapitalAsset.CapitalAssetID, "")

                    ' An asset appears only when its availability matches the chosen filter: an
                    ' available asset shows under InPossession, an unavailable one under
                    ' NotInPossession.
                    If (cboFilter.AEValue = menmFilter.InPossession And blnIsCapitalAssetInPossession) Or _
                        (cboFilter.AEValue = menmFilter.NotInPossession And Not blnIsCapitalAssetInPossession) Then
                        If objCapitalAsset.CapitalAssetID = strCapitalAssetID Then blnReselected = True
                        ' Regrouping is deferred (False) so GroupGrid runs once after all rows are
                        ' added rather than once per row.
                        AddToGrid(objCapitalAsset, objCapitalAsset.CapitalAssetID = strCapitalAssetID, False)
                    End If
                Next
            End If

            GroupGrid()

            'if row is not selected then select the first row
            If (String.IsNullOrEmpty(strCapitalAssetID) Or Not blnReselected) And .agxRowCount > 0 Then
                .agxSelect(.agxFirstRow, 0, True)
            End If

            .agxRedrawOn()
            AddHandler cflxMain.RowColChange, AddressOf cflxMain_RowColChange
        End With
        Enable()
    End Sub

    Private Sub GroupGrid()
        ' Static locals keep the last visible width of each grouping column between calls. The
        ' width > 0 checks stop an already hidden column from overwriting its saved width with 0.
        ' Example: grouping by Class saves ClassNumber's width 75 and hides it. Switching to Tag
        ' saves Tag's width, hides Tag and restores ClassNumber to 75.
        Static GroupByClassColPos As Integer = mcintDefaultColWidth
        Static GroupByTagColPos As Integer = mcintDefaultColWidth

        With cflxMain
            .agxRedrawOff()
            'clear existing subtotals before regrouping
            .Subtotal(AggregateEnum.Clear)

            Select Case cboGroupBy.AEValue
                Case menmGroupBy.[Class]
                    ' Sorting first is required because Subtotal groups runs of equal adjacent
                    ' values; unsorted rows would produce repeated nodes for the same class.
                    .agxSortMulti(C1.Win.C1FlexGrid.SortFlags.Ascending, menmCols.ClassNumber, menmCols.Description)
                    If .Cols(menmCols.ClassNumber).Width > 0 Then
                        GroupByClassColPos = .Cols(menmCols.ClassNumber).Width
                        .Cols(menmCols.ClassNumber).Width = 0
                    End If

                    .Cols(menmCols.Tag).Width = GroupByTagColPos

                    ' Inserts a level-0 node row above each distinct class number, captioned with
                    ' that value, without computing any aggregate.
                    .Subtotal(AggregateEnum.None, 0, menmCols.ClassNumber, menmCols.ClassNumber, 0, "{0}")
                Case menmGroupBy.Tag
                    .agxSortMulti(C1.Win.C1FlexGrid.SortFlags.Ascending, menmCols.Tag, menmCols.ClassNumber, menmCols.Description)

                    If .Cols(menmCols.Tag).Width > 0 Then
                        GroupByTagColPos = .Cols(menmCols.Tag).Width
                        .Cols(menmCols.Tag).Width = 0
                    End If

                    .Cols(menmCols.ClassNumber).Width = GroupByClassColPos

                    .Subtotal(AggregateEnum.None, 0, menmCols.Tag, menmCols.Tag, 0, "{0}")
            End Select

            ' Scrolls so the current row sits at the top after nodes were inserted above it.
            .TopRow = .Row
            .agxRedrawOn()
        End With
    End Sub

    Private Sub AddToGrid(ByVal objCapitalAsset As clsGXCapitalAssets, ByVal blnSelect As Boolean, ByVal blnRegroup As Boolean)
        SetGrid(objCapitalAsset, cflxMain.agxAddRow(), blnSelect, blnRegroup)
    End Sub

    Private Sub SetGrid(ByVal objCapitalAsset As clsGXCapitalAssets, ByVal intRow As Integer, ByVal blnSelect As Boolean, ByVal blnRegroup As Boolean)
        ' The schedule is dereferenced without a check, so every asset is expected to have one.
        Dim objCCASchedule As clsGXCCASchedule = objCapitalAsset.GetCCASchedule()
        With cflxMain
            .Item(intRow, menmCols.CapitalAssetID) = objCapitalAsset.CapitalAssetID
            .Item(intRow, menmCols.PurchaseDate) = objCapitalAsset.PurchaseDate
            .Item(intRow, menmCols.ClassNumber) = objCCASchedule.ClassNumber
            .Item(intRow, menmCols.Description) = objCapitalAsset.Description
            .Item(intRow, menmCols.Tag) = objCapitalAsset.Tag
            .Item(intRow, menmCols.CCAScheduleID) = objCapitalAsset.CCAScheduleID

            ' Selection and regrouping are optional so bulk loads can defer both.
            If blnSelect Then .agxSelect(intRow, 0, True)
            If blnRegroup Then GroupGrid()
        End With
    End Sub

    Private Sub Enable()
        Dim blnDataInGrid As Boolean = cflxMain.agxRowCount > 0 And cflxMain.agxColCount > 0
        ' Group node rows have no asset ID, so OK is disabled while one of them is current.
        btnSelect.Enabled = blnDataInGrid AndAlso IsEditDeleteEnabled(cflxMain.Row)
    End Sub

    Private Function IsEditDeleteEnabled(ByVal intRow As Integer) As Boolean
        Dim strID As String = CStr(cflxMain.Item(intRow, menmCols.CapitalAssetID))
        Return Not strID Is Nothing AndAlso strID.Length > 0
    End Function

    Private Sub cboFilter_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFilter.AEModified
        FillGrid()
    End Sub
    Private Sub cboGroupBy_AEModified(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGroupBy.AEModified
        FillGrid()
    End Sub

    Private Sub cflxMain_RowColChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles cflxMain.RowColChange
        Enable()
    End Sub

    Private Sub cflxMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cflxMain.KeyPress
        ' A count of 1 means only the header row exists, so there is nothing to pick.
        If cflxMain.Rows.Count = 1 Then Exit Sub
        Select Case e.KeyChar
            Case ChrW(Keys.Enter)
                SelectCapitalAsset()
        End Select
    End Sub
    Private Sub cflxMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cflxMain.DoubleClick
        If cflxMain.Rows.Count = 1 Then Exit Sub
        SelectCapitalAsset()
    End Sub
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        SelectCapitalAsset()
    End Sub
    Private Sub SelectCapitalAsset()
        Dim intRow As Integer = cflxMain.Row
        Dim strCapitalAssetID As String = CStr(cflxMain.Item(intRow, menmCols.CapitalAssetID))

        ' A node row yields no ID or an unknown one, in which case nothing is stored and the
        ' dialog stays open; setting DialogResult closes a modally shown form.
        If strCapitalAssetID IsNot Nothing AndAlso mdicCapitalAssets.ContainsKey(strCapitalAssetID) Then
            mobjCapitalAssetSelected = mdicCapitalAssets(strCapitalAssetID)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class
