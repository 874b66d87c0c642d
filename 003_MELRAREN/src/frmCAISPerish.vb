' Shows a list of perishable sale records in a read-only grid in which only the payment date can
' be edited, and only on rows whose payment-received flag is "N"; an edited date is written back
' to the matching record. Callers set the list properties and then call LoadForm. LoadForm sets
' captions, formats, fills, colours and sorts the grid, then registers the form with the parent
' frmCAIS dirty tracker. Clicking a sale amount raises DrillDown with that row's transaction
' detail ID. The two buttons open modal forms over the remaining and dumped lists.
Option Explicit On
Option Strict On

Imports C1.Win.C1FlexGrid


Friend Class frmCAISPerish
    Inherits MELRAREN.frmBase

    ' Drilldown events
    Public Event DrillDown(ByVal sender As Object, ByVal e As clsCAISDrillDownEventArgs)
    ''' <summary>
    ''' Column indices for the grid. The grouping and transaction detail ID columns are zero-width
    ''' key columns. Drilldown and AfterEdit read the ID from the row itself, so they still find the
    ''' right record after LoadGrid sorts the rows.
    ''' </summary>
    Private Enum meCols
        iGroupingId = 0
        iTransactionDetailID = 1
        iDescription
        iUnits
        iCropYear
        iDate
        iPurchaser
        iQuantity
        iSaleAmount
        iPaymentReceived
        iPaymentDate
    End Enum
    ''' <summary>
    ''' Set only at the end of LoadForm, so that AfterRowColChange events fired while the grid is
    ''' being built and sorted do not start editing.
    ''' </summary>
    Private mbLoaded As Boolean
    ''' <summary>
    ''' The setter stores the list reference it is given, so payment dates written by AfterEdit
    ''' change the caller's objects directly.
    ''' </summary>
    Private mslCAISReportPerish As List(Of clsGXAgristabilityReportPerishSale)
    ''' <summary>
    ''' Not shown in this grid; only handed to the remaining-inventory dialog.
    ''' </summary>
    Private mslCAISReportPerishRemaining As List(Of clsGXAgristabilityReportPerishSale)
    ''' <summary>
    ''' Not shown in this grid; only handed to the dumped-crop dialog.
    ''' </summary>
    Private mslCAISReportPerishDumped As List(Of clsGXAgristabilityReportCropDumped)

    Public WriteOnly Property CAISReportPerish() As List(Of clsGXAgristabilityReportPerishSale)
        Set(ByVal Value As List(Of clsGXAgristabilityReportPerishSale))
            mslCAISReportPerish = Value
        End Set
    End Property
    Public WriteOnly Property CAISReportPerishRemaining() As List(Of clsGXAgristabilityReportPerishSale)
        Set(ByVal Value As List(Of clsGXAgristabilityReportPerishSale))
            mslCAISReportPerishRemaining = Value
        End Set
    End Property
    Public WriteOnly Property CAISReportPerishdumped() As List(Of clsGXAgristabilityReportCropDumped)
        Set(ByVal Value As List(Of clsGXAgristabilityReportCropDumped))
            mslCAISReportPerishDumped = Value
        End Set
    End Property
    ''' <summary>
    ''' CAISReportPerish must be set first, because LoadGrid reads its Count. ParentForm must be a
    ''' frmCAIS, or the CType near the end throws.
    ''' </summary>
    Public Sub LoadForm()

        Me.ClientSize = New System.Drawing.Size(768, 448)

        FillFrenchCaptions()

        ' format the grid
        FormatGrid()

        ' load the grid
        LoadGrid()

        mbLoaded = True

        ' Registration comes after the grid is filled, so the initial load is not tracked as user
        ' changes.
        CType(Me.ParentForm, frmCAIS).mobjDirty.CreateEvents(Me)

    End Sub
    Private Sub FillFrenchCaptions()
        lblHeader.Text = utlMsg.GetString(utlMsgBase.frmCaisPerish.lblHeader, "", "", "")
        btnDumped.Text = utlMsg.GetString(utlMsgBase.frmCaisPerish.btnDumped, "", "", "")
        btnRemaining.Text = utlMsg.GetString(utlMsgBase.frmCaisPerish.btnRemaining, "", "", "")

    End Sub
    Private Sub FormatGrid()

        ' Set up grid size
        utlFlex.FlxFmtEditable(cflxMain, 11, 2)

        ' Set up column structure and headers
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iGroupingId, "", 0, False)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iTransactionDetailID, "", 0, False)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iDescription, utlMsg.GetString(utlMsgBase.frmCaisPerish.iDescription, "", "", ""), 200, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iUnits, utlMsg.GetString(utlMsgBase.frmCaisPerish.iUnits, "", "", ""), 70, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iCropYear, utlMsg.GetString(utlMsgBase.frmCaisPerish.iCropYear, "", "", ""), 60, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iDate, utlMsg.GetString(utlMsgBase.frmCaisPerish.iDate, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iPurchaser, utlMsg.GetString(utlMsgBase.frmCaisPerish.iPurchaser, "", "", ""), 200, False)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iQuantityReadOnly, meCols.iQuantity, utlMsg.GetString(utlMsgBase.frmCaisPerish.iQuantity, "", "", ""), 100, True)
        ' The hyperlink style on this column matches the hand cursor in MouseMove and the
        ' drilldown in BeforeMouseDown.
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iHyperlinkCurrency, meCols.iSaleAmount, utlMsg.GetString(utlMsgBase.frmCaisPerish.iSaleAmount, "", "", ""), 120, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iPaymentReceived, "", 10, False)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iDateReadOnly, meCols.iPaymentDate, utlMsg.GetString(utlMsgBase.frmCaisPerish.iPaymentDate, "", "", ""), 120, True)

    End Sub
    ''' <summary>
    ''' Clicks on header rows are ignored. Setting e.Cancel stops the grid's own mouse-down
    ''' handling, so a drilldown click does not also move the selection or start an edit.
    ''' </summary>
    Private Sub cflxMain_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles cflxMain.BeforeMouseDown

        ' Drilldown
        If cflxMain.MouseRow >= cflxMain.Rows.Fixed Then
            If cflxMain.MouseCol = meCols.iSaleAmount Then
                RaiseEvent DrillDown(Me, New clsCAISDrillDownEventArgs(glbConstants.genmDrilldownReportType.CAISDrillDownPerish, "", "", CStr(cflxMain.Item(cflxMain.MouseRow, meCols.iTransactionDetailID))))
                e.Cancel = True
            End If
        End If

    End Sub
    Private Sub cflxMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cflxMain.MouseMove

        ' Cursor errors are swallowed so that mouse movement never shows an error. Outside data
        ' cells the cursor is left as it was.
        Try
            ' watch for hyperlinks
            Dim lHitTest As HitTestInfo = cflxMain.HitTest(e.X, e.Y)
            If lHitTest.Type = HitTestTypeEnum.Cell Then
                Select Case lHitTest.Column
                    Case meCols.iSaleAmount
                        System.Windows.Forms.Cursor.Current = Cursors.Hand

                    Case Else
                        System.Windows.Forms.Cursor.Current = Cursors.Default

                End Select
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' Row 0 is the header, so the row count is the list count plus one. For example, 3 sales give
    ''' 4 rows, with data in rows 1 to 3.
    ''' </summary>
    Private Sub LoadGrid()

        Dim lclsGXAgristabilityReportPerishSale As clsGXAgristabilityReportPerishSale

        Dim lintRow As Integer

        cflxMain.BeginUpdate()

        ' set row count
        cflxMain.Rows.Count = mslCAISReportPerish.Count + 1
        lintRow = 1
        For Each lclsGXAgristabilityReportPerishSale In mslCAISReportPerish
            cflxMain.Item(lintRow, meCols.iGroupingId) = lclsGXAgristabilityReportPerishSale.AgristabilityCommodityId.ToString
            cflxMain.Item(lintRow, meCols.iTransactionDetailID) = lclsGXAgristabilityReportPerishSale.TransactionDetailID.ToString
            cflxMain.Item(lintRow, meCols.iDescription) = lclsGXAgristabilityReportPerishSale.Description
            cflxMain.Item(lintRow, meCols.iUnits) = lclsGXAgristabilityReportPerishSale.Units
            ' Lying inventory is credited to the previous crop year. For example, a sale dated in
            ' 2021 with type "L" shows crop year 2020.
            If lclsGXAgristabilityReportPerishSale.InventoryTransactionType = "L" Then 'Lying inventory, change to crop year adjustment
                cflxMain.Item(lintRow, meCols.iCropYear) = lclsGXAgristabilityReportPerishSale.SaleDate.Year - 1
            Else
                cflxMain.Item(lintRow, meCols.iCropYear) = lclsGXAgristabilityReportPerishSale.SaleDate.Year
            End If

            cflxMain.Item(lintRow, meCols.iDate) = lclsGXAgristabilityReportPerishSale.SaleDate
            cflxMain.Item(lintRow, meCols.iPurchaser) = lclsGXAgristabilityReportPerishSale.Purchaser
            cflxMain.Item(lintRow, meCols.iQuantity) = lclsGXAgristabilityReportPerishSale.Quantity
            cflxMain.Item(lintRow, meCols.iSaleAmount) = lclsGXAgristabilityReportPerishSale.Amount.ToString
            cflxMain.Item(lintRow, meCols.iPaymentReceived) = lclsGXAgristabilityReportPerishSale.PaymentReceived
            ' The empty-date sentinel is shown as a blank cell rather than as a date.
            If lclsGXAgristabilityReportPerishSale.PaymentDate = glbConstants.cndtEmptyDate Then
                cflxMain.Item(lintRow, meCols.iPaymentDate) = Nothing
            Else
                Try
                    cflxMain.Item(lintRow, meCols.iPaymentDate) = lclsGXAgristabilityReportPerishSale.PaymentDate
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            End If

            lintRow += 1
        Next
        ' Colour grid rows
        ColourGrid()

        ' Sorts ascending by the columns from description through crop year.
        cflxMain.Sort(SortFlags.Ascending, CInt(meCols.iDescription), CInt(meCols.iCropYear))

        ' Paired with BeginUpdate, so the grid repaints once after all rows are filled and sorted.
        cflxMain.EndUpdate()

    End Sub
    ''' <summary>
    ''' Gives editable payment-date cells a distinct style. The named style is added on every call,
    ''' and LoadGrid is its only caller.
    ''' </summary>
    Private Sub ColourGrid()

        Dim lintRow As Integer
        Dim lstyEditableDateCell As C1.Win.C1FlexGrid.CellStyle

        lstyEditableDateCell = cflxMain.Styles.Add("EditableDate")
        lstyEditableDateCell.BackColor = System.Drawing.SystemColors.ControlLightLight
        lstyEditableDateCell.ForeColor = System.Drawing.SystemColors.ControlText

        For lintRow = 1 To cflxMain.Rows.Count - 1
            If CanEditGrid(lintRow, meCols.iPaymentDate) Then
                cflxMain.SetCellStyle(lintRow, meCols.iPaymentDate, lstyEditableDateCell)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns True only for the payment-date column on a row whose payment-received cell is
    ''' exactly "N". Every other case falls through to the Function's default of False.
    ''' </summary>
    Private Function CanEditGrid(ByVal iRow As Integer, ByVal iCol As Integer) As Boolean

        ' check if payment date can be edited
        If iCol = meCols.iPaymentDate Then
            If CStr(cflxMain.Item(iRow, meCols.iPaymentReceived)) = "N" Then
                Return True
            End If
        End If

    End Function
    ''' <summary>
    ''' Applies the same rule to the grid's current cursor cell.
    ''' </summary>
    Private Function CanEditGrid() As Boolean

        Return CanEditGrid(cflxMain.Row, cflxMain.Col)

    End Function

    Private Sub cflxMain_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles cflxMain.AfterRowColChange
        If mbLoaded Then
            GridNavigate()
        End If
    End Sub

    ''' <summary>
    ''' Moving the cursor onto an editable payment-date cell opens its editor at once. The result of
    ''' StartEditing is ignored here.
    ''' </summary>
    Private Sub GridNavigate()

        StartEditing()

    End Sub

    ''' <summary>
    ''' Returns False without acting if an editor is already open or the current cell is not
    ''' editable. Returns True only when editing was started.
    ''' </summary>
    Private Function StartEditing() As Boolean

        If cflxMain.Editor IsNot Nothing Then Return False

        If Not CanEditGrid() Then Return False

        ' start edit
        cflxMain.StartEditing()
        Return True

    End Function

    ''' <summary>
    ''' Finds the record by comparing its TransactionDetailID with the row's hidden ID text and
    ''' copies the edited date into it. Only the first match is updated.
    ''' </summary>
    Private Sub cflxMain_AfterEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxMain.AfterEdit
        ' add the date to object
        Dim lclsGXAgristabilityReportPerishSale As clsGXAgristabilityReportPerishSale

        For Each lclsGXAgristabilityReportPerishSale In mslCAISReportPerish

            If lclsGXAgristabilityReportPerishSale.TransactionDetailID = cflxMain.Item(e.Row, meCols.iTransactionDetailID).ToString Then
                lclsGXAgristabilityReportPerishSale.PaymentDate = CDate(cflxMain.Item(e.Row, meCols.iPaymentDate))
                Exit For
            End If

        Next

    End Sub

    Private Sub btnRemaining_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemaining.Click
        ' Shown modally, then disposed explicitly, because a form shown with ShowDialog is not
        ' disposed when it closes.
        Dim lfrmCAISPerishRemaning As New MELRAREN.frmCAISPerishRemaining

        lfrmCAISPerishRemaning.CAISReportPerishRemaining = mslCAISReportPerishRemaining

        lfrmCAISPerishRemaning.ShowDialog()
        lfrmCAISPerishRemaning.Dispose()
    End Sub
    Private Sub btnDumped_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDumped.Click
        ' Same modal show-then-dispose pattern as the remaining-inventory dialog, using the
        ' dumped-crop list.
        Dim lfrmCAISPerishDumped As New MELRAREN.frmCAISPerishDumped

        lfrmCAISPerishDumped.CAISReportPerishDumped = mslCAISReportPerishDumped

        lfrmCAISPerishDumped.ShowDialog()
        lfrmCAISPerishDumped.Dispose()
    End Sub

End Class
