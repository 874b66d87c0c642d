' Shows a worksheet of payable records in a flex grid and lets the user drill into the starting or
' ending amount of a row. The caller assigns the record list through CAISReportPay and then calls
' LoadForm. LoadForm sets the caption, formats the columns, pastes the rows in as delimited text,
' hides columns by province and registers the grid with the parent form's dirty tracking. Clicking
' a start or end cell raises DrillDown with that row's grouping ID, and the hand cursor over those
' columns marks them as clickable.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Util
Imports MELRAREN.utlFlex

Friend Class frmCAISPay
    Inherits MELRAREN.frmBase
#Region "Event Handlers"
    ''' <summary>
    ''' Raised only for clicks on data rows in the start or end columns, carrying the row's grouping
    ''' ID.
    ''' </summary>
    Public Event DrillDown(ByVal sender As Object, ByVal e As clsCAISDrillDownEventArgs)
#End Region

#Region "Enums"
    ''' <summary>
    ''' These indices must match the field order built in GetAddRowString, because pasted text fills
    ''' the columns from left to right.
    ''' </summary>
    Private Enum meCols
        iGroupingID = 0
        iCode = 1
        iVendor = 2
        iDescription = 3
        iStart = 4
        iEnd = 5
        iChangeValue = 6
    End Enum
#End Region

#Region "Global Variables"
    ''' <summary>
    ''' Must be set before LoadForm, since LoadGrid reads its Count.
    ''' </summary>
    Private mlstAgristabilityReportPay As List(Of clsGXAgristabilityReportRecPay)
#End Region

#Region "Procedures"
    Public WriteOnly Property CAISReportPay() As List(Of clsGXAgristabilityReportRecPay)
        Set(ByVal value As List(Of clsGXAgristabilityReportRecPay))
            mlstAgristabilityReportPay = value
        End Set
    End Property

    ''' <summary>
    ''' FormatGrid runs before LoadGrid so the columns exist before rows are pasted in. Customize
    ''' runs after FormatGrid so its zero widths are not replaced by the widths FormatGrid sets.
    ''' </summary>
    Public Sub LoadForm()

        Me.ClientSize = New System.Drawing.Size(768, 448)

        Call FillFrenchCaptions()
        Call FormatGrid()
        Call LoadGrid()
        Call Customize()
        ' The form must be hosted in a frmCAIS, or the DirectCast throws.
        DirectCast(Me.ParentForm, frmCAIS).mobjDirty.CreateEvents(Me)

    End Sub

    Private Sub FillFrenchCaptions()
        lblHeader.Text = utlMsg.GetString(2056259212, "", "", "") 'Accounts Payable Worksheet
    End Sub

    ''' <summary>
    ''' A zero display width hides the column.
    ''' </summary>
    Private Sub Customize()
        Dim strProvinceCode As String

        strProvinceCode = mgrGXAgriStability.GetAgriStabilityProvince
        ' Each province hides a different set of columns. For example, "PE" hides code, start and
        ' change value but leaves vendor visible, while any unlisted province hides only change
        ' value and vendor.
        Select Case strProvinceCode

            Case "AB"
                cflxMain.Cols(meCols.iCode).WidthDisplay = 0
                cflxMain.Cols(meCols.iChangeValue).WidthDisplay = 0
                cflxMain.Cols(meCols.iVendor).WidthDisplay = 0

            Case "ON"
                cflxMain.Cols(meCols.iCode).WidthDisplay = 0
                cflxMain.Cols(meCols.iVendor).WidthDisplay = 0
            Case "PE"
                cflxMain.Cols(meCols.iCode).WidthDisplay = 0
                cflxMain.Cols(meCols.iStart).WidthDisplay = 0
                cflxMain.Cols(meCols.iChangeValue).WidthDisplay = 0

            Case Else
                cflxMain.Cols(meCols.iChangeValue).WidthDisplay = 0
                cflxMain.Cols(meCols.iVendor).WidthDisplay = 0


        End Select
    End Sub

    Private Sub FormatGrid()

        With cflxMain
            ' The 7 equals the number of meCols entries.
            Call FlxFmtEditable(cflxMain, 7, 2)
            ' The grouping ID column has zero width and stays hidden, yet it supplies the key that
            ' the drill-down events send.
            Call FlxFmtCol(cflxMain, meStyle.iStringReadOnly, meCols.iGroupingID, "", 0, False)
            Call FlxFmtCol(cflxMain, meStyle.iStringReadOnly, meCols.iCode, utlMsg.GetString(-1826894989, "", "", ""), 75, True)
            Call FlxFmtCol(cflxMain, meStyle.iStringReadOnly, meCols.iVendor, utlMsg.GetString(-882953610, "", "", ""), 160, True)
            Call FlxFmtCol(cflxMain, meStyle.iStringReadOnly, meCols.iDescription, utlMsg.GetString(-972656062, "", "", ""), 330, True)
            Call FlxFmtCol(cflxMain, meStyle.iHyperlinkCurrency, meCols.iStart, utlMsg.GetString(1350611048, "", "", ""), 160, True)
            Call FlxFmtCol(cflxMain, meStyle.iHyperlinkCurrency, meCols.iEnd, utlMsg.GetString(1572797701, "", "", ""), 160, True)
            Call FlxFmtCol(cflxMain, meStyle.iCurrencyReadOnly, meCols.iChangeValue, utlMsg.GetString(1572944559, "", "", ""), 160, True)

        End With
    End Sub

    Private Sub cflxMain_BeforeMouseDown(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.BeforeMouseDownEventArgs) Handles cflxMain.BeforeMouseDown
        ' Clicks on the fixed header rows are ignored. Setting Cancel after raising the event
        ' stops the grid from processing the click any further.
        If cflxMain.MouseRow >= cflxMain.Rows.Fixed Then
            If cflxMain.MouseCol = meCols.iStart Then
                RaiseEvent DrillDown(Me, New clsCAISDrillDownEventArgs(glbConstants.genmDrilldownReportType.CAISDrillDownPayStarting, "", CStr(cflxMain.Item(cflxMain.MouseRow, meCols.iGroupingID)), ""))
                e.Cancel = True
            End If
            If cflxMain.MouseCol = meCols.iEnd Then
                RaiseEvent DrillDown(Me, New clsCAISDrillDownEventArgs(glbConstants.genmDrilldownReportType.CAISDrillDownPayEnding, "", CStr(cflxMain.Item(cflxMain.MouseRow, meCols.iGroupingID)), ""))
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub cflxMain_MouseMove(sender As Object, e As MouseEventArgs) Handles cflxMain.MouseMove
        Try
            ' An empty Catch discards any hit-test error, and the cursor changes only when the
            ' pointer is over a cell.
            Dim ht = cflxMain.HitTest(e.X, e.Y)
            If ht.Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
                Select Case ht.Column
                    Case meCols.iStart, meCols.iEnd
                        Cursor.Current = Cursors.Hand
                    Case Else
                        Cursor.Current = Cursors.Default
                End Select
            End If
        Catch
        End Try
    End Sub

    Private Sub LoadGrid()
        Dim objAgristabilityReportRec As clsGXAgristabilityReportRecPay
        Dim strRowString As String = String.Empty

        'continue only if it is greater than 0
        If mlstAgristabilityReportPay.Count = 0 Then
            Exit Sub
        End If

        With cflxMain
            For Each objAgristabilityReportRec In mlstAgristabilityReportPay
                ' Each record becomes one CRLF-terminated line of tab-separated fields.
                strRowString = strRowString & GetAddRowString(objAgristabilityReportRec) & String.Concat(vbCrLf)
            Next

            'set number of rows
            .Rows.Count = mlstAgristabilityReportPay.Count + 1
            'select rows (  row (vertical), col(horizantl),height and width)
            .Select(1, 0, .Rows.Count - 1, .Cols.Count - 1, False)
            'paste the selection into what you have selected 
            'This method adds all the rows, it is faster than a loop
            .Clip = strRowString
        End With
    End Sub

    Private Function GetAddRowString(ByRef obj As clsGXAgristabilityReportRecPay) As String
        ' Builds seven fields in meCols order, ending with a trailing tab.
        GetAddRowString = obj.GroupingId & String.Concat(vbTab, obj.Code.ToString, vbTab, obj.Vendor, vbTab, obj.Description, vbTab, _
                                                            obj.Starting.ToString, vbTab, obj.Ending.ToString, vbTab, obj.ChangeValue.ToString, vbTab)
    End Function

#End Region
End Class
