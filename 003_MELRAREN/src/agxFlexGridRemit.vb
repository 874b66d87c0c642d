' Extends the C1FlexGrid control into a read-only report grid whose columns are sized by weight
' and whose cells are formatted through named styles. A caller runs agxInitializeGrid to set grid
' behaviour and create one style per meStyle name, records the reference size with
' agxSetOriginalSize, then adds columns with agxAddCol and rows with agxAddRowTitle,
' agxAddRowHeader and agxAddRow. Each column's weight goes into mhshColPercents and
' mintPercentTotal, and numeric columns go into mlstNumberCols. agxResize reads these after every
' column add and control resize, and header rows read mlstNumberCols to choose their alignment.
' agxReset clears rows, columns and this shared state so the grid can be rebuilt.
Imports C1.Win.C1FlexGrid
Imports System.ComponentModel
Imports System.Windows.Forms


Friend Class agxFlexGridRemit
	Inherits C1.Win.C1FlexGrid.C1FlexGrid

	''' <summary>
	''' Each value's ToString is the key of a style created in agxInitializeGrid, so renaming a
	''' value changes which style lookups succeed.
	''' </summary>
	Public Enum meStyle
		iBold
		iHeader
		iHeaderDecimal
		iTitle
		iString
		iStringCentre
		iStringRight
		iStringBold
		iPercent
		iPercentBold
		iPercentWCB
		iDateTime
		iDate
		iCurrency
		iCurrencyBold
		iHyperlink
		iRatio
	End Enum

	''' <summary>
	''' Maps column index to the width weight passed to agxAddCol. Keys come from Cols.Count - 1, so
	''' the table must be emptied whenever the columns are, because Hashtable.Add throws on a
	''' duplicate key.
	''' </summary>
	Private mhshColPercents As Hashtable
	''' <summary>
	''' Indexes of columns added with a percent, currency or ratio style; agxAddRowHeader
	''' right-aligns the header cells above these columns.
	''' </summary>
	Private mlstNumberCols As List(Of Integer)
	''' <summary>
	''' Sum of all column weights, hidden columns included. Zero means no weighted columns, and
	''' agxResize then does nothing.
	''' </summary>
	Private mintPercentTotal As Integer
	Private mintStartHeight As Integer
	''' <summary>
	''' Reference width recorded by agxSetOriginalSize; agxResize compares the current width against
	''' it.
	''' </summary>
	Private mintStartWidth As Integer

	Const mcintRowHeight As Integer = 17

#Region "agxClick"
	Public Event agxClick(sender As Object, e As EventArgs)
	''' <summary>
	''' Clearing the selection after every change means no row stays highlighted, even though
	''' SelectionMode is Row.
	''' </summary>
	Private Sub agxFlexGridReport_AfterSelChange(sender As Object, e As RangeEventArgs) Handles Me.AfterSelChange
		Me.Select(-1, -1)
	End Sub
	Private Sub agxFlexGridReport_Click(sender As Object, e As EventArgs) Handles Me.Click
		' agxClick is raised only when the click lands on a cell, not on empty area or scroll
		' bars.
		If HitTest(CType(e, MouseEventArgs).X, CType(e, MouseEventArgs).Y).Type = HitTestTypeEnum.Cell Then
			RaiseEvent agxClick(sender, e)
		End If
	End Sub
#End Region
#Region "agxAfterSort"
	Public Event agxAfterSort(sender As Object, e As SortColEventArgs)
	Private Sub agxFlexGridReport_AfterSort(sender As Object, e As SortColEventArgs) Handles Me.AfterSort
		RaiseEvent agxAfterSort(sender, e)
	End Sub
#End Region

	''' <summary>
	''' DefaultValue lets the designer skip serializing the property while it holds the default.
	''' </summary>
	<DefaultValue(True)>
	Public Overloads Property agxEnabled As Boolean
		Get
			Return Enabled
		End Get
		Set(value As Boolean)
			Enabled = value
		End Set
	End Property
	<DefaultValue(False)>
	Public Overloads Property agxExtendLastCol As Boolean
		Get
			Return ExtendLastCol
		End Get
		Set(value As Boolean)
			ExtendLastCol = value
		End Set
	End Property

	Public Sub agxSetOriginalSize()
		mintStartWidth = Me.Width
		mintStartHeight = Me.Height
	End Sub

	Public Function agxLastRow() As Integer
		Return Rows.Count - 1
	End Function
	Public Function agxRowCount() As Integer
		Return Rows.Count
	End Function
	Public Function agxColCount() As Integer
		Return Cols.Count
	End Function
	''' <summary>
	''' The list of numeric columns is cleared here as well.
	''' </summary>
	Public Sub agxReset()
		' Clearing both counts lets the same control be refilled; the named styles from
		' agxInitializeGrid stay in place.
		Rows.Count = 0
		Cols.Count = 0
		mhshColPercents = New Hashtable
		mlstNumberCols.Clear()
		mintPercentTotal = 0
	End Sub

	Public Sub agxRedrawOff()
		' Suspends painting until agxRedrawOn calls EndUpdate, so calls should come in pairs
		' around bulk row or column changes.
		BeginUpdate()
	End Sub

	Public Sub agxRedrawOn()
		EndUpdate()
	End Sub

	Public Sub agxAddRow()
		' Appends one empty row; agxLastRow then points at it.
		Rows.Count += 1
	End Sub
	Public Function agxFirstVisibleCol() As Integer
		' Returns 0 when no column is visible, because the function's default value is never
		' overwritten.
		For jlngCounter As Integer = 0 To agxColCount() - 1
			If Cols(jlngCounter).Visible Then
				agxFirstVisibleCol = jlngCounter
				Exit For
			End If
		Next
	End Function
	Public Sub agxAddRowTitle(strTitle As String)
		agxAddRow()
		' Writing the same title into every cell from the first visible column onward, with
		' merging allowed on the row and AllowMerging Free, makes the cells merge into one title
		' spanning the row.
		Rows(agxLastRow()).AllowMerging = True
		For jlngCount As Integer = agxFirstVisibleCol() To agxColCount() - 1
			SetCellStyle(agxLastRow(), jlngCount, Styles(meStyle.iTitle.ToString))
			Me(agxLastRow(), jlngCount) = strTitle
		Next
	End Sub
	Public Sub agxSetCellBackColorBold(intRow As Integer, intCol As Integer, intColor As Integer)
		Dim jlstrColor As String
		' The style name carries the colour value, so each distinct colour creates its style once
		' and later calls reuse it. Color.FromArgb(Integer) takes the alpha from the high byte, so
		' a value with a zero alpha byte gives a transparent back colour.
		jlstrColor = "COLOR" & intColor
		If Not Styles.Contains(jlstrColor) Then
			With Styles.Add(jlstrColor)
				.BackColor = Color.FromArgb(intColor)
				.Font = New Font("Arial", 9, FontStyle.Bold)
			End With
		End If
		SetCellStyle(intRow, intCol, Styles(jlstrColor))
	End Sub
	Public Sub agxSetCellBold(intRow As Integer, intCol As Integer)
		Dim jlstrStyle As String
		jlstrStyle = "BOLD"
		' The BOLD style is shared with agxSetRowBold; whichever method runs first creates it.
		If Not Styles.Contains(jlstrStyle) Then
			With Styles.Add(jlstrStyle)
				.Font = New Font("Arial", 9, FontStyle.Bold)
			End With
		End If
		SetCellStyle(intRow, intCol, Styles(jlstrStyle))
	End Sub
	Public Sub agxSetRowBold(intRow As Integer)
		Dim jlngCount As Integer
		Dim jlstrStyle As String
		jlstrStyle = "BOLD"
		If Not Styles.Contains(jlstrStyle) Then
			With Styles.Add(jlstrStyle)
				.Font = New Font("Arial", 9, FontStyle.Bold)
			End With
		End If
		' Covers every column, hidden ones included, not just those from the first visible column.
		For jlngCount = 0 To Cols.Count - 1
			SetCellStyle(intRow, jlngCount, Styles(jlstrStyle))
		Next
	End Sub
	Public Sub agxAddRowHeader(strHeaders As String)
		Dim jlstrParams() As String
		Dim jlngCount As Integer
		Dim jstrString As String
		' Headers are placed from the first visible column onward. For example, with column 0
		' hidden, column 1 a string and column 2 currency, "Name,Amount" puts Name in column 1
		' with iHeader and Amount in column 2 with iHeaderDecimal. The list must not name more
		' headers than there are columns from that point.
		jlstrParams = Split(strHeaders, ",")
		agxAddRow()
		Rows(agxLastRow()).AllowMerging = True
		jlngCount = 0
		For Each jstrString In jlstrParams
			If mlstNumberCols.Contains(jlngCount + agxFirstVisibleCol()) Then
				SetCellStyle(agxLastRow(), jlngCount + agxFirstVisibleCol(), Styles(meStyle.iHeaderDecimal.ToString))
			Else
				SetCellStyle(agxLastRow(), jlngCount + agxFirstVisibleCol(), Styles(meStyle.iHeader.ToString))
			End If
			Me(agxLastRow(), jlngCount + agxFirstVisibleCol()) = jstrString
			jlngCount = jlngCount + 1
		Next
		' The tall row leaves room for the word-wrapped header text set in the iHeader and
		' iHeaderDecimal styles.
		Rows(agxLastRow()).Height = 48
	End Sub

	Protected Overrides Sub InitLayout()
		' Returns without calling MyBase.InitLayout, so the base class's layout initialization
		' does not run.
		Return
	End Sub
	''' <summary>
	''' Must run before agxAddCol and the row-adding methods, because they look up the named styles
	''' created here. The collections it clears are created in the constructor.
	''' </summary>
	Public Sub agxInitializeGrid()
		mhshColPercents.Clear()
		mlstNumberCols.Clear()
		mintPercentTotal = 0

		With Me
			.AllowDragging = AllowDraggingEnum.None
			.AllowEditing = False
			.AllowMerging = AllowMergingEnum.Free
			.AllowResizing = AllowResizingEnum.None
			.AllowSorting = AllowSortingEnum.None
			.AutoResize = True
			.BackColor = Color.White
			.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
			' No fixed rows or columns: title and header rows are ordinary rows added by
			' agxAddRowTitle and agxAddRowHeader.
			.Cols.Count = 0
			.Cols.Fixed = 0
			.EditOptions = EditFlags.AutoSearch
			.ExtendLastCol = False
			.FocusRect = FocusRectEnum.None
			.ForeColor = Color.Black
			.KeyActionEnter = KeyActionEnum.MoveAcrossOut
			.KeyActionTab = KeyActionEnum.MoveAcrossOut
			.Rows.Count = 0
			.Rows.Fixed = 0
			.Rows.DefaultSize = 20
			.ScrollBars = ScrollBars.Both
			.SelectionMode = SelectionModeEnum.Row
			.ShowButtons = ShowButtonsEnum.Always
			.ShowSortPosition = ShowSortPositionEnum.Superscript

			.Styles(CellStyleEnum.EmptyArea).BackColor = Color.White
			.Styles(CellStyleEnum.EmptyArea).Border.Color = Color.White
			.Styles(CellStyleEnum.EmptyArea).Display = DisplayEnum.None
			.Styles(CellStyleEnum.Normal).BackColor = Color.White
			.Styles(CellStyleEnum.Normal).Border.Style = BorderStyleEnum.None
			.Styles(CellStyleEnum.Normal).Font = New Font("Arial", 9, FontStyle.Regular)
			.Styles(CellStyleEnum.Normal).ForeColor = Color.Black
			.Styles(CellStyleEnum.Alternate).BackColor = Color.WhiteSmoke
			.Styles(CellStyleEnum.Alternate).Border.Style = BorderStyleEnum.None
			.Styles(CellStyleEnum.Alternate).Font = New Font("Arial", 9, FontStyle.Regular)
			.Styles(CellStyleEnum.Alternate).ForeColor = Color.Black
			.Styles(CellStyleEnum.Highlight).BackColor = Color.WhiteSmoke
			.Styles(CellStyleEnum.Highlight).Border.Style = BorderStyleEnum.None
			.Styles(CellStyleEnum.Highlight).Font = New Font("Arial", 9, FontStyle.Regular)
			.Styles(CellStyleEnum.Highlight).ForeColor = Color.Black
			With .Styles(CellStyleEnum.GrandTotal)
				.BackColor = Color.White
				.DataType = GetType(String)
				.Font = New Font("Arial", 9, FontStyle.Bold)
				.ForeColor = Color.Black
			End With
			With .Styles(CellStyleEnum.Subtotal0)
				.BackColor = Color.Beige
				.Font = New Font("Tahoma", 8, FontStyle.Bold)
				.ForeColor = Color.Black
			End With
			With .Styles(CellStyleEnum.Subtotal1)
				.BackColor = Color.Maroon
				.Font = New Font("Tahoma", 8, FontStyle.Bold)
				.ForeColor = Color.Black
			End With

			.Styles.Add(meStyle.iBold.ToString).Font = New Font("Arial", 9, FontStyle.Bold)
			With .Styles.Add(meStyle.iHeader.ToString)
				.BackColor = Color.White
				.DataType = GetType(String)
				.Font = New Font("Arial", 9, FontStyle.Bold)
				.WordWrap = True
				.TextAlign = TextAlignEnum.LeftBottom
			End With
			With .Styles.Add(meStyle.iHeaderDecimal.ToString)
				.BackColor = Color.White
				.DataType = GetType(String)
				.Font = New Font("Arial", 9, FontStyle.Bold)
				.WordWrap = True
				.TextAlign = TextAlignEnum.RightBottom
			End With
			With .Styles.Add(meStyle.iTitle.ToString)
				.BackColor = Color.White
				.DataType = GetType(String)
				.Font = New Font("Arial", 9, FontStyle.Bold)
				.TextAlign = TextAlignEnum.LeftTop
				.WordWrap = True
			End With
			With .Styles.Add(meStyle.iString.ToString)
				.DataType = GetType(String)
				.TextAlign = TextAlignEnum.LeftTop
				.WordWrap = True
			End With
			With .Styles.Add(meStyle.iStringCentre.ToString)
				.DataType = GetType(String)
				.TextAlign = TextAlignEnum.CenterTop
			End With
			With .Styles.Add(meStyle.iStringRight.ToString)
				.DataType = GetType(String)
				.TextAlign = TextAlignEnum.RightTop
			End With
			With .Styles.Add(meStyle.iStringBold.ToString)
				.DataType = GetType(String)
				.Font = New Font("Arial", 9, FontStyle.Bold)
				.TextAlign = TextAlignEnum.LeftTop
			End With
			With .Styles.Add(meStyle.iPercent.ToString)
				.DataType = GetType(Decimal)
				.Format = "###,###,##0.00%"
				.TextAlign = TextAlignEnum.RightTop
			End With
			With .Styles.Add(meStyle.iPercentBold.ToString)
				.Font = New Font("Arial", 9, FontStyle.Bold)
				.DataType = GetType(Decimal)
				.Format = "###,###,##0.00%"
				.TextAlign = TextAlignEnum.RightTop
			End With

			With .Styles.Add(meStyle.iPercentWCB.ToString)
				.DataType = GetType(Decimal)
				.Format = "###,###,##0.0000%"
				.TextAlign = TextAlignEnum.RightTop
			End With

			With .Styles.Add(meStyle.iDate.ToString)
				.DataType = GetType(DateTime)
				.Format = "d"
				.TextAlign = TextAlignEnum.LeftTop
			End With
			With .Styles.Add(meStyle.iDateTime.ToString)
				.DataType = GetType(DateTime)
				.Format = "g"
				.TextAlign = TextAlignEnum.LeftTop
			End With
			With .Styles.Add(meStyle.iCurrency.ToString)
				.DataType = GetType(Decimal)
				.Format = "$###,###,##0.00"
				.TextAlign = TextAlignEnum.RightTop
			End With
			With .Styles.Add(meStyle.iCurrencyBold.ToString)
				.Font = New Font("Arial", 9, FontStyle.Bold)
				.DataType = GetType(Decimal)
				.Format = "$###,###,##0.00"
				.TextAlign = TextAlignEnum.RightTop
			End With
			With .Styles.Add(meStyle.iHyperlink.ToString)
				.DataType = GetType(String)
				.Font = New Font("Arial", 9, FontStyle.Underline)
				.ForeColor = Color.Blue
				.TextAlign = TextAlignEnum.LeftTop
			End With
			With .Styles.Add(meStyle.iRatio.ToString)
				.DataType = GetType(Decimal)
				.Format = "###,###,##0.0000"
				.TextAlign = TextAlignEnum.RightTop
			End With
		End With
	End Sub
	Public Sub agxAddCol(intStyle As meStyle, intWidth As Integer, Optional blnVisible As Boolean = True)
		Dim jCol As Column
		jCol = Cols.Add
		With jCol
			.AllowEditing = False
			.Width = intWidth
			.Visible = blnVisible
		End With
		' The weight is recorded even for hidden columns, so they still take a share of the total
		' that agxResize divides.
		mhshColPercents.Add(Cols.Count - 1, intWidth)
		mintPercentTotal += intWidth
		Select Case intStyle
			Case meStyle.iPercent, meStyle.iPercentBold, meStyle.iPercentWCB, meStyle.iCurrency, meStyle.iCurrencyBold, meStyle.iRatio
				mlstNumberCols.Add(Cols.Count - 1)
		End Select
		' iBold, iHeader, iHeaderDecimal and iTitle have no case here, so a column added with them
		' keeps the grid's default style.
		Select Case intStyle
			Case meStyle.iString
				jCol.Style = Styles(meStyle.iString.ToString)
			Case meStyle.iStringBold
				jCol.Style = Styles(meStyle.iStringBold.ToString)
			Case meStyle.iStringCentre
				jCol.Style = Styles(meStyle.iStringCentre.ToString)
			Case meStyle.iStringRight
				jCol.Style = Styles(meStyle.iStringRight.ToString)
			Case meStyle.iPercent
				jCol.Style = Styles(meStyle.iPercent.ToString)
			Case meStyle.iPercentBold
				jCol.Style = Styles(meStyle.iPercentBold.ToString)
			Case meStyle.iPercentWCB
				jCol.Style = Styles(meStyle.iPercentWCB.ToString)
			Case meStyle.iDate
				jCol.Style = Styles(meStyle.iDate.ToString)
			Case meStyle.iDateTime
				jCol.Style = Styles(meStyle.iDateTime.ToString)
			Case meStyle.iCurrency
				jCol.Style = Styles(meStyle.iCurrency.ToString)
			Case meStyle.iCurrencyBold
				jCol.Style = Styles(meStyle.iCurrencyBold.ToString)
			Case meStyle.iHyperlink
				jCol.Style = Styles(meStyle.iHyperlink.ToString)
			Case meStyle.iRatio
				jCol.Style = Styles(meStyle.iRatio.ToString)
		End Select
		ShowSortAt(SortFlags.Ascending, jCol.Index)
		' Widths are recomputed after every added column because each one changes
		' mintPercentTotal.
		agxResize()
	End Sub
	Private Sub agxResize()
		' Also avoids dividing by a zero total in the first branch.
		If mintPercentTotal = 0 Then Exit Sub
		' Weights act as percentages of the reference width less 20. Take start width 520 and
		' weights 100 and 50 (total 150). At width 1000, 1000/520 is about 1.92, above 1.5, so the
		' first branch scales the weights to fill 980: 100*980/150 is about 653.3 and 50*980/150
		' about 326.7, before utlCmn.Truncate with 0 places. At width 600, 600/520 is about 1.15,
		' so the second branch gives 500 and 250, wider than the control, and the scroll bars
		' cover the rest.
		If Me.Width / mintStartWidth > (mintPercentTotal / 100) Then
			For jlngCol As Integer = 0 To agxColCount() - 1
				Cols(jlngCol).Width = Convert.ToInt32(utlCmn.Truncate(New Decimal(CInt(mhshColPercents(jlngCol)) * (Me.Width - 20) / 100 / (mintPercentTotal / 100)), 0))
			Next
		Else
			For jlngCol As Integer = 0 To agxColCount() - 1
				Cols(jlngCol).Width = Convert.ToInt32(utlCmn.Truncate(New Decimal(CInt(mhshColPercents(jlngCol)) * (mintStartWidth - 20) / 100), 0))
			Next
		End If
	End Sub
	Public Sub agxAutoSize()
		For jlngCount As Integer = 0 To agxRowCount() - 1
			' Column 0 serves as a flag: only rows whose first cell reads "Y" are resized to fit
			' their content.
			If CStr(Me(jlngCount, 0)) = "Y" Then
				AutoSizeRow(jlngCount)
			End If
		Next
	End Sub

	''' <summary>
	''' Runs on every size change, including before any columns exist, which the zero-total check in
	''' agxResize covers.
	''' </summary>
	Private Sub agxFlexGridReport_Resize(sender As Object, e As EventArgs) Handles Me.Resize
		agxResize()
	End Sub
	''' <summary>
	''' The collections are created here, so agxInitializeGrid, agxReset and agxAddCol can clear or
	''' fill them without null checks.
	''' </summary>
	Public Sub New()
		MyBase.New
		mhshColPercents = New Hashtable
		mlstNumberCols = New List(Of Integer)
		InitializeComponent()
	End Sub

End Class
