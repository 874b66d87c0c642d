' Shows a grid of AgriStability report inputs, one row per commodity, with starting, purchased,
' sold or used and ending values, and hides columns that depend on the province. A caller sets
' CAISReportInput and then calls LoadForm. LoadForm clears and formats the grid, fills it by
' pasting a tab-delimited text block, sorts the rows by code, hides columns for the province, and
' then passes the form to the parent frmCAIS's mobjDirty.CreateEvents. Clicking an ending value or
' ending quantity cell raises DrillDown with that row's commodity ID, and the mouse pointer
' becomes a hand over those two columns.
Imports SharedLibrary

Friend Class frmCAISInputs
    Inherits MELRAREN.frmBase

    ''' <summary>
    ''' Each value is a grid column index, and the row string in GetAddRowStringPI must list fields
    ''' in this same order.
    ''' </summary>
    Private Enum meCols
        ''' <summary>
        ''' Column 0 gets width 0 in FormatGridPI, so it stays out of view; it holds the ID that
        ''' DrillDown sends.
        ''' </summary>
        iAgristabilityCommodityID = 0
        iCode
        iDescription
        iUnits
        iStartValue
        iPurchase
        iSoldUsed
        iEndValue
        iEndQuantity
        iValueChange
    End Enum

    Public Event DrillDown(ByVal sender As Object, ByVal e As clsCAISDrillDownEventArgs)

    '**********************************************************************************************
    '   Property    : CAISReportInput
    '**********************************************************************************************
    Private mlstAgristabilityReportInput As List(Of clsGXAgristabilityReportInput)
    ''' <summary>
    ''' This must be set before LoadForm, because LoadGridPI reads Count on the list and would fail
    ''' on Nothing.
    ''' </summary>
    Public WriteOnly Property CAISReportInput() As List(Of clsGXAgristabilityReportInput)
        Set(ByVal Value As List(Of clsGXAgristabilityReportInput))
            mlstAgristabilityReportInput = Value
        End Set
    End Property

    ''' <summary>
    ''' Customize runs after FormatGridPI because it sets some of the widths that FormatGridPI
    ''' assigned back to zero. The CType fails unless the parent form is a frmCAIS.
    ''' </summary>
    Public Sub LoadForm()
        Me.ClientSize = New System.Drawing.Size(768, 448)
        cflxMain.Clear(C1.Win.C1FlexGrid.ClearFlags.All)
        FillFrenchCaptions()
        FormatGridPI()
        LoadGridPI()
        Customize()

        CType(Me.ParentForm, frmCAIS).mobjDirty.CreateEvents(Me)
    End Sub

    Private Sub FillFrenchCaptions()
        lblHeader.Text = utlMsg.GetString(1841246555, "", "", "")
    End Sub

    Private Sub Customize()
        ' For example, "ON" hides code, units and ending quantity, and keeps start, purchase,
        ' sold/used, end value and change visible. Any other province shows only code,
        ' description, start value and end value.
        Select Case mgrGXAgriStability.GetAgriStabilityProvince
            Case "AB"
                cflxMain.Cols(meCols.iCode).WidthDisplay = 0
                cflxMain.Cols(meCols.iUnits).WidthDisplay = 0
                cflxMain.Cols(meCols.iPurchase).WidthDisplay = 0
                cflxMain.Cols(meCols.iSoldUsed).WidthDisplay = 0
                cflxMain.Cols(meCols.iEndQuantity).WidthDisplay = 0
                cflxMain.Cols(meCols.iValueChange).WidthDisplay = 0
            Case "ON"
                cflxMain.Cols(meCols.iCode).WidthDisplay = 0
                cflxMain.Cols(meCols.iUnits).WidthDisplay = 0
                cflxMain.Cols(meCols.iEndQuantity).WidthDisplay = 0
            Case "PE"
                cflxMain.Cols(meCols.iCode).WidthDisplay = 0
                cflxMain.Cols(meCols.iStartValue).WidthDisplay = 0
                cflxMain.Cols(meCols.iEndValue).WidthDisplay = 0
                cflxMain.Cols(meCols.iPurchase).WidthDisplay = 0
                cflxMain.Cols(meCols.iSoldUsed).WidthDisplay = 0
                cflxMain.Cols(meCols.iValueChange).WidthDisplay = 0
            Case Else
                cflxMain.Cols(meCols.iUnits).WidthDisplay = 0
                cflxMain.Cols(meCols.iPurchase).WidthDisplay = 0
                cflxMain.Cols(meCols.iSoldUsed).WidthDisplay = 0
                cflxMain.Cols(meCols.iEndQuantity).WidthDisplay = 0
                cflxMain.Cols(meCols.iValueChange).WidthDisplay = 0
        End Select
    End Sub

    Private Sub FormatGridPI()
        ' iValueChange + 1 is 10, so the grid gets one column for each meCols member.
        utlFlex.FlxFmtEditable(cflxMain, meCols.iValueChange + 1, 2)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iAgristabilityCommodityID, "", 0, False)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iCode, utlMsg.GetString(-552122536, "", "", ""), 80, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iDescription, utlMsg.GetString(1623188193, "", "", ""), 335, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iStringReadOnly, meCols.iUnits, utlMsg.GetString(1159190496, "", "", ""), 90, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iCurrencyReadOnly, meCols.iStartValue, utlMsg.GetString(856651548, "", "", ""), 160, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iCurrencyReadOnly, meCols.iPurchase, utlMsg.GetString(1597698158, "", "", ""), 120, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iCurrencyReadOnly, meCols.iSoldUsed, utlMsg.GetString(1016239546, "", "", ""), 120, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iHyperlinkCurrency, meCols.iEndValue, utlMsg.GetString(-1741174841, "", "", ""), 160, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iHyperlinkQuantity, meCols.iEndQuantity, utlMsg.GetString(-1900767165, "", "", ""), 120, True)
        utlFlex.FlxFmtCol(cflxMain, utlFlex.meStyle.iCurrencyReadOnly, meCols.iValueChange, utlMsg.GetString(-912031206, "", "", ""), 120, True)
    End Sub
    Private Sub cflxMain_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles cflxMain.BeforeMouseDown
        ' The MouseRow check skips the fixed header rows. Setting e.Cancel stops the grid's own
        ' mouse-down handling after the drill-down has been raised.
        If cflxMain.MouseRow >= cflxMain.Rows.Fixed AndAlso (cflxMain.MouseCol = meCols.iEndValue Or cflxMain.MouseCol = meCols.iEndQuantity) Then
            RaiseEvent DrillDown(Me, New clsCAISDrillDownEventArgs(glbConstants.genmDrilldownReportType.CAISDrillDownInv, CStr(cflxMain(cflxMain.MouseRow, meCols.iAgristabilityCommodityID)), "", ""))
            e.Cancel = True
        End If
    End Sub
    Private Sub cflxMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cflxMain.MouseMove
        ' The cursor changes only over data cells, and any exception from the hit test is
        ' discarded.
        Try
            Dim oHti As C1.Win.C1FlexGrid.HitTestInfo
            oHti = cflxMain.HitTest(e.X, e.Y)
            If oHti.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
                Select Case oHti.Column
                    Case meCols.iEndValue, meCols.iEndQuantity
                        System.Windows.Forms.Cursor.Current = Cursors.Hand
                    Case Else
                        System.Windows.Forms.Cursor.Current = Cursors.Default
                End Select
            End If
        Catch
        End Try
    End Sub

    Private Sub LoadGridPI()
        Dim strRowClip As String = String.Empty
        ' An empty list returns here, so the grid is neither resized nor filled.
        If mlstAgristabilityReportInput.Count = 0 Then Exit Sub
        For Each objAgristabilityReportInput As clsGXAgristabilityReportInput In mlstAgristabilityReportInput
            strRowClip += GetAddRowStringPI(objAgristabilityReportInput) + vbNewLine
        Next
        ' This assumes a single fixed header row. For example, three inputs give Rows.Count = 4,
        ' the selection covers rows 1 to 3 across all columns, and the three lines paste into
        ' those rows in field order.
        cflxMain.Rows.Count = mlstAgristabilityReportInput.Count + 1
        cflxMain.Select(1, 0, cflxMain.Rows.Count - 1, cflxMain.Cols.Count - 1, False)
        cflxMain.Clip = strRowClip
        ' Sorting follows the paste, so the order of rows comes from Code and not from the order
        ' of the list.
        cflxMain.Sort(C1.Win.C1FlexGrid.SortFlags.Ascending, CInt(meCols.iCode))
    End Sub
    Private Function GetAddRowStringPI(ByRef obj As clsGXAgristabilityReportInput) As String
        Dim strRow As String
        strRow = ""
        ' Fields must follow the meCols order. The sold/used column adds UsedAmount and
        ' SalesAmount, so 200 used plus 300 sold shows as 500. Ending goes into the ending
        ' quantity column and EndingAmount into the ending value column.
        strRow = obj.AgristabilityCommodityId + vbTab +
            obj.Code + vbTab +
            obj.Description + vbTab +
            obj.Units + vbTab +
            CStr(obj.StartingAmount) + vbTab +
            CStr(obj.PurchasesAmount) + vbTab +
            CStr(obj.UsedAmount + obj.SalesAmount) + vbTab +
            CStr(obj.EndingAmount) + vbTab +
            CStr(obj.Ending) + vbTab +
            CStr(obj.ChangeInValue) + vbTab
        Return strRow
    End Function
End Class
