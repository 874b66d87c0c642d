' Wraps the grid control as a read-only report table that is built row by row and whose column
' widths track the control's width. A caller runs agxInitializeGrid to set grid properties and
' register the named styles from meStyle, and uses agxReset to clear rows and columns. It then
' adds columns with agxAddCol, each width also counting as a percentage weight, and records the
' reference size with agxSetOriginalSize. It then adds title, header and data rows. Each added
' column and each Resize event runs agxResize, which shares mhshColPercents and mintPercentTotal
' with agxAddCol to rescale all columns.
Imports System.Collections.Hashtable
Imports System.ComponentModel

Friend Class agxFlexGridBenchmarking : Inherits C1.Win.C1FlexGrid.C1FlexGrid

    ''' <summary>
    ''' Maps column index (key) to the width passed to agxAddCol, which agxResize reads as that
    ''' column's percentage weight.
    ''' </summary>
    Private mhshColPercents As Hashtable
    ''' <summary>
    ''' Sum of all weights in mhshColPercents, kept in step with it by agxAddCol, agxReset and
    ''' agxInitializeGrid.
    ''' </summary>
    Private mintPercentTotal As Integer
    ''' <summary>
    ''' Reference size set only by agxSetOriginalSize; agxResize compares the current width against
    ''' mintStartWidth.
    ''' </summary>
    Private mintStartHeight As Integer
    Private mintStartWidth As Integer

    ''' <summary>
    ''' Default row height in pixels, applied by agxInitializeGrid.
    ''' </summary>
    Private Const mcintRowHeight As Integer = 17

#Region " Windows Form Designer generated code "

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (Not components Is Nothing) Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#End Region

    <System.ComponentModel.DefaultValueAttribute(True)> Public Property agxEnabled() As Boolean
        Get
            Return Me.Enabled
        End Get
        Set(ByVal Value As Boolean)
            Me.Enabled = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValueAttribute(False)> Public Property agxExtendLastCol() As Boolean
        Get
            Return Me.ExtendLastCol
        End Get
        Set(ByVal Value As Boolean)
            Me.ExtendLastCol = Value
        End Set
    End Property

    Public Enum meStyle As Integer
        iBold
        iHeader
        iTitle
        iString
        iStringCentre
        iStringRight
        iStringBold
        iPercent
        iPercentBold
        iDateTime
        iDate
        iCurrency
        iCurrencyBold
        iHyperlink
        iRatio
    End Enum

    Public Event agxClick(ByVal sender As Object, ByVal e As EventArgs)
    Public Event agxAfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs)

    Private Sub agxFlexGridReport_AfterSelChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) _
            Handles Me.AfterSelChange
        ' Clears the selection after every change, so no row stays highlighted in the report.
        Me.Select(-1, -1)
    End Sub

    Private Sub agxFlexGridReport_AfterSort(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.SortColEventArgs) _
            Handles Me.AfterSort
        RaiseEvent agxAfterSort(sender, e)
    End Sub

    Private Sub agxFlexGridReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        ' The handler treats the click arguments as mouse arguments to read the pointer position,
        ' and raises agxClick only when the click lands on a cell, not on empty area or scroll
        ' bars.
        With CType(e, MouseEventArgs)
            If Me.HitTest(.X, .Y).Type = C1.Win.C1FlexGrid.HitTestTypeEnum.Cell Then
                RaiseEvent agxClick(sender, e)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Must be called before agxResize can work from a reference size; agxResize compares Width
    ''' with mintStartWidth to choose its branch.
    ''' </summary>
    Public Sub agxSetOriginalSize()
        mintStartWidth = Me.Width
        mintStartHeight = Me.Height
    End Sub

    Public Function agxLastRow() As Integer
        ' Returns -1 when the grid has no rows.
        agxLastRow = Me.Rows.Count - 1
    End Function

    Public Function agxRowCount() As Integer
        agxRowCount = Me.Rows.Count
    End Function

    Public Function agxColCount() As Integer
        agxColCount = Me.Cols.Count
    End Function

    ''' <summary>
    ''' Clears the weight table as well as the grid. Without that, the next agxAddCol would try to
    ''' add a column index key that is already in the Hashtable, which throws.
    ''' </summary>
    Public Sub agxReset()
        Me.Rows.Count = 0
        Me.Cols.Count = 0
        agxAlternateOn()

        mhshColPercents = New Hashtable()
        mintPercentTotal = 0
    End Sub

    Public Sub agxRedrawOff()
        Me.BeginUpdate()
    End Sub

    Public Sub agxRedrawOn()
        Me.EndUpdate()
    End Sub

    Public Sub agxAddRow()
        Me.Rows.Count += 1
    End Sub

    ''' <summary>
    ''' Returns the index of the first visible column. If no column is visible, the function's
    ''' default return value of 0 is used.
    ''' </summary>
    Public Function agxFirstVisibleCol() As Integer

        For i As Integer = 0 To agxColCount() - 1
            If Me.Cols(i).Visible Then
                agxFirstVisibleCol = i
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Adds one row and writes the same title text and style into every column from the first
    ''' visible one to the last. With merging allowed on the row, the adjacent equal cells can show
    ''' as a single title band.
    ''' </summary>
    Public Sub agxAddRowTitle(ByVal strTitle As String)
        agxAddRow()
        Me.Rows(agxLastRow()).AllowMerging = True
        For intCol As Integer = agxFirstVisibleCol() To agxColCount() - 1
            Me.SetCellStyle(agxLastRow(), intCol, Me.Styles(meStyle.iTitle.ToString()))
            Me(agxLastRow(), intCol) = strTitle

        Next
    End Sub

    Public Sub agxSetCellBackColorBold(ByVal intRow As Integer, ByVal intCol As Integer, ByVal intColor As Integer)
        ' One style is created for each distinct color value, named from that value, and is reused
        ' for later cells of the same color. intColor is read as a packed ARGB integer.
        Dim strStyle As String = "COLOR" & intColor

        If Not Me.Styles.Contains(strStyle) Then
            With Me.Styles.Add(strStyle)
                .BackColor = System.Drawing.Color.FromArgb(intColor)
                .Font = New Font("Arial", 9.0!, FontStyle.Bold)
            End With
        End If

        Me.SetCellStyle(intRow, intCol, Me.Styles(strStyle))
    End Sub

    Public Sub agxSetCellBold(ByVal intRow As Integer, ByVal intCol As Integer)
        Dim strStyle As String = "BOLD"

        If Not Me.Styles.Contains(strStyle) Then
            With Me.Styles.Add(strStyle)
                .Font = New Font("Arial", 9.0!, FontStyle.Bold)
            End With
        End If

        Me.SetCellStyle(intRow, intCol, Me.Styles(strStyle))
    End Sub

    ''' <summary>
    ''' Adds two rows and fills only the second. The first is left empty as a spacer above the
    ''' headers. Split on commas places each part in turn from the first visible column; for
    ''' example, "Name,Total" puts "Name" in column f and "Total" in column f+1.
    ''' </summary>
    Public Sub agxAddRowHeader(ByVal strHeaders As String)
        Dim aryHeaders As String()

        aryHeaders = Split(strHeaders, ",")
        agxAddRow()
        agxAddRow()
        Me.Rows(agxLastRow()).AllowMerging = True
        Dim intCol As Integer = 0 : For Each strValue In aryHeaders
            Me.SetCellStyle(agxLastRow(), intCol + agxFirstVisibleCol(), Me.Styles(meStyle.iHeader.ToString()))
            Me(agxLastRow(), intCol + agxFirstVisibleCol()) = strValue
            intCol = intCol + 1
        Next
    End Sub

    ''' <summary>
    ''' Overriding with an empty body keeps the base InitLayout from running, so layout and
    ''' appearance come only from agxInitializeGrid.
    ''' </summary>
    Protected Overrides Sub InitLayout()
        'Do nothing
    End Sub

    ''' <summary>
    ''' Resets the column weights, clears all rows and columns, and sets the look of the grid's
    ''' built-in styles. It then registers one named style for each meStyle member, keyed by the
    ''' member name, so agxAddCol, agxAddRowTitle and agxAddRowHeader can look them up with
    ''' ToString.
    ''' </summary>
    Public Sub agxInitializeGrid()
        mhshColPercents.Clear()
        mintPercentTotal = 0

        'Properties
        Me.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
        Me.AllowEditing = False
        Me.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Free
        Me.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.AutoResize = True
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        ' Rows and columns are emptied here as well, so weights cleared above never refer to
        ' columns left over from an earlier build.
        Me.Cols.Count = 0
        Me.Cols.Fixed = 0
        Me.EditOptions = C1.Win.C1FlexGrid.EditFlags.AutoSearch
        Me.ExtendLastCol = False
        Me.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.ForeColor = Color.Black
        Me.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.None
        Me.Rows.Count = 0
        Me.Rows.Fixed = 0
        Me.Rows.DefaultSize = mcintRowHeight
        Me.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
        Me.ShowButtons = C1.Win.C1FlexGrid.ShowButtonsEnum.WhenEditing
        Me.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.Above

        'Styles
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.EmptyArea).BackColor = System.Drawing.Color.GhostWhite
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.EmptyArea).Border.Color = System.Drawing.Color.GhostWhite
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.EmptyArea).Display = C1.Win.C1FlexGrid.DisplayEnum.Stack

        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).BackColor = System.Drawing.Color.GhostWhite
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).Border.Style =
            C1.Win.C1FlexGrid.BorderStyleEnum.None
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).Font =
            New Font("Arial", 9.0!, FontStyle.Regular)
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).ForeColor = System.Drawing.Color.Black

        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Alternate).BackColor =
            System.Drawing.Color.FromArgb(CType(230, Byte), CType(230, Byte), CType(230, Byte))
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Alternate).Border.Style = C1.Win.C1FlexGrid.BorderStyleEnum.None
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Alternate).Font =
            New Font("Arial", 9.0!, FontStyle.Regular)
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Alternate).ForeColor = System.Drawing.Color.Black

        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).BackColor = System.Drawing.Color.Gainsboro
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).Border.Style = C1.Win.C1FlexGrid.BorderStyleEnum.None
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).Font = New Font("Arial", 9.0!, FontStyle.Regular)
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).ForeColor = System.Drawing.Color.Black

        With Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Frozen)
            .BackColor = System.Drawing.Color.GhostWhite
            .DataType = GetType(System.String)
            .Font = New Font("Arial", 9.0!, FontStyle.Bold)
            .ForeColor = System.Drawing.Color.Black
        End With

        With Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Subtotal0)
            .BackColor = System.Drawing.Color.Beige
            .Font = New Font("Tahoma", 8.0!, FontStyle.Bold)
            .ForeColor = System.Drawing.Color.Black
        End With

        With Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Subtotal1)
            .BackColor = System.Drawing.Color.Maroon
            .Font = New Font("Tahoma", 8.0!, FontStyle.Bold)
            .ForeColor = System.Drawing.Color.Black
        End With

        '-----------------------------------
        '   User Styles
        '------------------------------------
        Me.Styles.Add(meStyle.iBold.ToString).Font = New Font("Arial", 9.0!, FontStyle.Bold)

        With Me.Styles.Add(meStyle.iHeader.ToString)
            .BackColor = System.Drawing.Color.GhostWhite
            .DataType = GetType(System.String)
            .Font = New Font("Arial", 9.0!, FontStyle.Bold)
            .WordWrap = True
        End With

        With Me.Styles.Add(meStyle.iTitle.ToString)
            .BackColor = System.Drawing.Color.GhostWhite
            .DataType = GetType(System.String)
            .Font = New Font("Arial", 9.0!, FontStyle.Bold)
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftTop
            .WordWrap = True
        End With

        With Me.Styles.Add(meStyle.iString.ToString)
            .DataType = GetType(System.String)
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftTop
            .WordWrap = True
        End With

        With Me.Styles.Add(meStyle.iStringCentre.ToString)
            .DataType = GetType(System.String)
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
        End With

        With Me.Styles.Add(meStyle.iStringRight.ToString)
            .DataType = GetType(System.String)
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightTop
        End With

        With Me.Styles.Add(meStyle.iStringBold.ToString)
            .DataType = GetType(System.String)
            .Font = New Font("Arial", 9.0!, FontStyle.Bold)
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftTop
        End With

        ' With the percent format, a decimal 0.125 displays as 12.50%.
        With Me.Styles.Add(meStyle.iPercent.ToString)
            .DataType = GetType(System.Decimal)
            .Format = "###,###,##0.00%"
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightTop
        End With

        With Me.Styles.Add(meStyle.iPercentBold.ToString)
            .Font = New Font("Arial", 9.0!, FontStyle.Bold)
            .DataType = GetType(System.Decimal)
            .Format = "###,###,##0.00%"
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightTop
        End With

        With Me.Styles.Add(meStyle.iDate.ToString)
            .DataType = GetType(System.DateTime)
            .Format = "d"
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftTop
        End With

        With Me.Styles.Add(meStyle.iDateTime.ToString)
            .DataType = GetType(System.DateTime)
            .Format = "g"
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftTop
        End With

        With Me.Styles.Add(meStyle.iCurrency.ToString)
            .DataType = GetType(System.Decimal)
            .Format = "$###,###,##0.00"
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightTop
        End With

        With Me.Styles.Add(meStyle.iCurrencyBold.ToString)
            .Font = New Font("Arial", 9.0!, FontStyle.Bold)
            .DataType = GetType(System.Decimal)
            .Format = "$###,###,##0.00"
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightTop
        End With

        With Me.Styles.Add(meStyle.iHyperlink.ToString)
            .DataType = GetType(System.String)
            .Font = New Font("Arial", 9.0!, FontStyle.Underline)
            .ForeColor = System.Drawing.Color.Blue
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftTop
        End With

        With Me.Styles.Add(meStyle.iRatio.ToString)
            .DataType = GetType(System.Decimal)
            .Format = "###,###,##0.0000"
            .TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.RightTop
        End With
    End Sub

    ''' <summary>
    ''' Copies Normal's background into Alternate so every row looks alike. agxAlternateOn restores
    ''' the grey used by agxInitializeGrid.
    ''' </summary>
    Public Sub agxAlternateOff()
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Alternate).BackColor =
            Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Normal).BackColor
    End Sub

    Public Sub agxAlternateOn()
        Me.Styles(C1.Win.C1FlexGrid.CellStyleEnum.Alternate).BackColor =
            System.Drawing.Color.FromArgb(CType(230, Byte), CType(230, Byte), CType(230, Byte))
    End Sub

    ''' <summary>
    ''' Adds the column and records intWidth both as its width and as its weight for proportional
    ''' sizing. The Select has no case for iBold, iHeader or iTitle, so those leave the column on
    ''' the default style. The closing agxResize call recomputes every column, replacing the width
    ''' just set whenever the weight total is nonzero.
    ''' </summary>
    Public Sub agxAddCol(ByVal intStyle As meStyle, ByVal intWidth As Integer, Optional ByVal blnVisible As Boolean = True)
        Dim Col As C1.Win.C1FlexGrid.Column = Me.Cols.Add()

        Col.AllowEditing = False
        Col.Width = intWidth
        Col.Visible = blnVisible
        ' The key is the new column's index, which matches the index agxResize loops over.
        mhshColPercents.Add(Me.Cols.Count - 1, intWidth)
        mintPercentTotal += intWidth

        Select Case intStyle
            Case meStyle.iString
                Col.Style = Me.Styles(meStyle.iString.ToString)
            Case meStyle.iStringBold
                Col.Style = Me.Styles(meStyle.iStringBold.ToString)
            Case meStyle.iStringCentre
                Col.Style = Me.Styles(meStyle.iStringCentre.ToString)
            Case meStyle.iStringRight
                Col.Style = Me.Styles(meStyle.iStringRight.ToString)
            Case meStyle.iPercent
                Col.Style = Me.Styles(meStyle.iPercent.ToString)
            Case meStyle.iPercentBold
                Col.Style = Me.Styles(meStyle.iPercentBold.ToString)
            Case meStyle.iDate
                Col.Style = Me.Styles(meStyle.iDate.ToString)
            Case meStyle.iDateTime
                Col.Style = Me.Styles(meStyle.iDateTime.ToString)
            Case meStyle.iCurrency
                Col.Style = Me.Styles(meStyle.iCurrency.ToString)
            Case meStyle.iCurrencyBold
                Col.Style = Me.Styles(meStyle.iCurrencyBold.ToString)
            Case meStyle.iHyperlink
                Col.Style = Me.Styles(meStyle.iHyperlink.ToString)
            Case meStyle.iRatio
                Col.Style = Me.Styles(meStyle.iRatio.ToString)
        End Select

        Me.ShowSortAt(C1.Win.C1FlexGrid.SortFlags.Ascending, Col.Index)

        agxResize()
    End Sub

    ''' <summary>
    ''' When the grid is wider than the weight total allows, the columns split Width-20 in
    ''' proportion to their weights. Otherwise each column gets its weight as a percent of
    ''' mintStartWidth-20. Example: start 500, weights 30 and 50 (total 80). At width 800,
    ''' 800/500=1.6 &gt; 0.8, so the widths are 30*780/100/0.8=292.5 and 487.5, filling 780. At
    ''' width 300, 0.6 &lt; 0.8, so the widths are 30*480/100=144 and 240, and the grid scrolls.
    ''' </summary>
    Private Sub agxResize()

        If mintPercentTotal <> 0 Then
            If (Me.Width / mintStartWidth) > (mintPercentTotal / 100) Then
                For i As Integer = 0 To agxColCount() - 1
                    Me.Cols(i).Width =
                        utlCmn.Truncate(
                            CInt(mhshColPercents.Item(i)) * (Me.Width - 20) / 100 / (mintPercentTotal / 100), 0)
                Next
            Else
                For i As Integer = 0 To agxColCount() - 1
                    Me.Cols(i).Width = utlCmn.Truncate(CInt(mhshColPercents.Item(i)) * (mintStartWidth - 20) / 100, 0)
                Next
            End If
        End If
    End Sub

    Public Sub agxAutoSize()
        ' Column 0 acts as a per-row flag: only rows whose first cell reads "Y" are auto-sized to
        ' their content.
        Dim i As Integer = 0 : For i = 0 To agxRowCount() - 1
            If CStr(Me(i, 0)) = "Y" Then
                Me.AutoSizeRow(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rescales the columns each time the control changes size, using the same rules as agxAddCol.
    ''' </summary>
    Private Sub agxFlexGridReport_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        agxResize()
    End Sub

    Public Sub New()
        MyBase.New()
        ' The weight table is created here so agxAddCol and agxInitializeGrid can run before any
        ' agxReset.
        mhshColPercents = New Hashtable()
        Call Me.InitializeComponent()
    End Sub

End Class
