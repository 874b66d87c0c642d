''' <summary>
''' Shows a list of livestock report items in a read-only grid, one row per item, and raises
''' DrillDown when the user clicks a row's Ending Head cell. CAISReportLive must be set before
''' LoadForm, because LoadGrid counts and walks that list without a null check. LoadForm sets up the
''' columns and then may hide the Code column. Next it fills and sorts the rows and registers the
''' form with the parent form's dirty tracker. The hidden first column holds each row's commodity
''' ID, which is what the drill-down passes on.
''' </summary>
Friend Class frmCAISLivestock
    Inherits frmBase

    ''' <summary>
    ''' Values are grid column indexes. FormatGrid, LoadGrid and the mouse handlers all index by
    ''' them, so their order must match the 12 formatted columns.
    ''' </summary>
    Private Enum meCols
        iAgristabilityCommodityID = 0
        iCode
        iDescription
        iStartingHead
        iBirths
        iPurchases
        iSalesHead
        iDeaths
        iTransfersIn
        iTransfersOut
        iEndingHead
        iChangeQuantity
    End Enum

    Public Event DrillDown(ByVal sender As Object, ByVal e As clsCAISDrillDownEventArgs)
    Private mbLoaded As Boolean
    Private mlstAgristabilityReportLive As List(Of clsGXAgristabilityReportLive)

    ''' <summary>
    ''' Only the reference is stored. The list is read once, in LoadGrid, when LoadForm runs.
    ''' </summary>
    Public WriteOnly Property CAISReportLive() As List(Of clsGXAgristabilityReportLive)
        Set(value As List(Of clsGXAgristabilityReportLive))
            mlstAgristabilityReportLive = value
        End Set
    End Property

    Public Sub LoadForm()
        Me.ClientSize = New System.Drawing.Size(768, 448)

        FillFrenchCaptions()

        ' FormatGrid must run before Customize, which overrides the Code width it sets. Customize
        ' must run before LoadGrid, which chooses its sort keys from that width.
        FormatGrid()
        Customize()

        LoadGrid()

        mbLoaded = True

        ' This cast requires the parent form to be a frmCAIS, or the call fails at runtime.
        CType(Me.ParentForm, frmCAIS).mobjDirty.CreateEvents(Me)
    End Sub

    Private Sub FillFrenchCaptions()

        lblHeader.Text = utlMsg.GetString(-1957016190, "", "", "")

    End Sub

    Private Sub Customize()
        Dim lProvince As String = mgrGXAgriStability.GetAgriStabilityProvince()
        ' For these three codes the Code column gets zero display width. Its data is still loaded,
        ' but LoadGrid then sorts by Description alone.
        If lProvince = "AB" OrElse lProvince = "ON" OrElse lProvince = "PE" Then
            cflxMain.Cols(meCols.iCode).WidthDisplay = 0


        End If

    End Sub

    Private Sub FormatGrid()

        ' The 12 here matches the number of meCols columns.
        utlFlex.FlxFmtEditable(cflxMain, 12, 1)

        ' Zero width keeps the commodity ID hidden while it stays readable for the drill-down.
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iAgristabilityCommodityID, "", 0, False)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iCode, utlMsg.GetString(276990197, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iDescription, utlMsg.GetString(1170796696, "", "", ""), 300, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, meCols.iStartingHead, utlMsg.GetString(-927710788, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, meCols.iBirths, utlMsg.GetString(-1170586896, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, meCols.iPurchases, utlMsg.GetString(1554148382, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, meCols.iSalesHead, utlMsg.GetString(-270750556, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, meCols.iDeaths, utlMsg.GetString(-1799707989, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, meCols.iTransfersIn, utlMsg.GetString(472173767, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, meCols.iTransfersOut, utlMsg.GetString(1598036002, "", "", ""), 80, True)
        ' Only this column uses the hyperlink style, matching the hand cursor and the click
        ' handling below.
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iHyperlinkQuantity, meCols.iEndingHead, utlMsg.GetString(1487808703, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, meCols.iChangeQuantity, utlMsg.GetString(304489913, "", "", ""), 80, True)

        cflxMain.Rows(0).Height = 48
        ' Fixed is set to 3, which pins the ID, Code and Description columns while the quantity
        ' columns scroll.
        cflxMain.Cols.Fixed = meCols.iStartingHead

    End Sub

    Private Sub cflxMain_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles cflxMain.BeforeMouseDown
        ' Clicks on header rows are ignored, so only data rows drill down.
        If cflxMain.MouseRow >= cflxMain.Rows.Fixed Then
            If cflxMain.MouseCol = meCols.iEndingHead Then
                RaiseEvent DrillDown(Me, New clsCAISDrillDownEventArgs(glbConstants.genmDrilldownReportType.CAISDrillDownInv, CStr(cflxMain.Item(cflxMain.MouseRow, meCols.iAgristabilityCommodityID)), "", ""))
                ' Cancelling stops the grid's own handling of the click, such as selecting the
                ' cell.
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub cflxMain_MouseMove(sender As Object, e As MouseEventArgs) Handles cflxMain.MouseMove
        ' The empty Catch keeps any error raised during hit testing from leaving the handler.
        Try

            Dim lHitTestInfo As C1.Win.C1FlexGrid.HitTestInfo = cflxMain.HitTest(e.X, e.Y)
            ' The cursor changes only over cells; over headers or empty space it is left as it
            ' was.
            If lHitTestInfo.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
                Select Case lHitTestInfo.Column
                    Case meCols.iEndingHead
                        Cursor.Current = System.Windows.Forms.Cursors.Hand
                    Case Else
                        Cursor.Current = System.Windows.Forms.Cursors.Default
                End Select
            End If

        Catch

        End Try
    End Sub

    Private Sub LoadGrid()
        Dim lCAISReportLiveItem As clsGXAgristabilityReportLive
        Dim lintRowIndex As Integer
        With cflxMain
            .BeginUpdate()
            ' One extra row for the header, since data fills rows 1 to Count. An empty list leaves
            ' only the header.
            .Rows.Count = mlstAgristabilityReportLive.Count() + 1

            lintRowIndex = 1
            For Each lCAISReportLiveItem In mlstAgristabilityReportLive
                .Item(lintRowIndex, meCols.iAgristabilityCommodityID) = lCAISReportLiveItem.AgristabilityCommodityId.ToString
                .Item(lintRowIndex, meCols.iCode) = lCAISReportLiveItem.Code
                .Item(lintRowIndex, meCols.iDescription) = lCAISReportLiveItem.Description
                .Item(lintRowIndex, meCols.iStartingHead) = lCAISReportLiveItem.StartingHead.ToString
                .Item(lintRowIndex, meCols.iBirths) = lCAISReportLiveItem.Births.ToString
                .Item(lintRowIndex, meCols.iPurchases) = lCAISReportLiveItem.PurchasesHead.ToString
                .Item(lintRowIndex, meCols.iSalesHead) = lCAISReportLiveItem.SalesHead.ToString
                .Item(lintRowIndex, meCols.iDeaths) = lCAISReportLiveItem.Deaths.ToString
                .Item(lintRowIndex, meCols.iTransfersIn) = lCAISReportLiveItem.TransfersIn.ToString
                .Item(lintRowIndex, meCols.iTransfersOut) = lCAISReportLiveItem.TransfersOut.ToString
                .Item(lintRowIndex, meCols.iEndingHead) = lCAISReportLiveItem.EndingHead.ToString
                .Item(lintRowIndex, meCols.iChangeQuantity) = lCAISReportLiveItem.ChangeQuantity.ToString

                lintRowIndex = lintRowIndex + 1
            Next

            ' For example, with province "ON" the width is 0, so rows sort by Description only.
            ' Otherwise they sort by Code, then Description.
            If .Cols(meCols.iCode).WidthDisplay > 0 Then
                .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, meCols.iCode, meCols.iDescription)
            Else
                .Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, meCols.iDescription)
            End If

            ' Sizes the quantity columns, Starting Head through Change Quantity, to their content
            ' with 5 extra.
            .AutoSizeCols(meCols.iStartingHead, meCols.iChangeQuantity, 5)

            .EndUpdate()
        End With

        ' Applied after EndUpdate, once rows are filled and sorted.
        utlFlex.FlxFmtFixed(cflxMain)

    End Sub

End Class
