' Sets up C1FlexGrid controls with a common look and a set of named cell styles, then assigns
' those styles to individual columns. FlxFmtEditable resets the grid to a given column count with
' one fixed header row and no data rows, and adds one style per meStyle value under that value's
' name. FlxFmt wraps it and switches the grid to whole-row selection. FlxFmtCol then sets a
' column's caption, width, visibility, editability and style, finding the style by that same name,
' so it must run after the grid has been set up. FlxFmtFixed and FlxFmtFixedNoSize shade the fixed
' columns' data cells once rows exist.
Option Strict Off
Option Explicit On

Friend Class utlFlex
  '<summary>
  ' *** GENERIC FORMATTING ROUTINES FOR ALL FLEXGRIDS **********************************
  '</summary>


  Public Enum meStyle
    ''' <summary>
    ''' Each member's name, taken with ToString, is the key under which FlxFmtEditable adds a style
    ''' and FlxFmtCol looks it up, so renaming a member changes both ends together. Read-only
    ''' members differ from their editable twins only by a GhostWhite background; FlxFmtCol is what
    ''' actually blocks editing.
    ''' </summary>
    iString = 0
    iStringReadOnly = 1
    iStringReadOnlyLeft = 2
    iInteger = 3
    iIntegerReadOnly = 4
    iIntegerCentre = 5
    iHyperlink = 6
    iHyperlinkInteger = 7
    iHyperlinkQuantity = 8
    iHyperlinkCurrency = 9
    iStringReadOnlyCentre = 10
    iCurrency = 11
    iCurrencyReadOnly = 12
    iQuantity = 13
    iQuantityReadOnly = 14
    iCount = 15
    iCountReadOnly = 16
    iPercent = 17
    iPercentReadOnly = 18
    iDate = 19
    iDateReadOnly = 20
    iYear = 21
    iCAISCode = 22
    iFMV = 23
  End Enum

  ''' <summary>
  ''' Runs the same setup as FlxFmtEditable, then switches selection from single cells to whole
  ''' rows. The order matters because FlxFmtEditable sets SelectionMode to Cell and would otherwise
  ''' overwrite this change.
  ''' </summary>
  Public Shared Sub FlxFmt(ByRef ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCols As Integer, ByVal iFixedRowHeight As Integer)

    FlxFmtEditable(ctl, iCols, iFixedRowHeight)

    ctl.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row

  End Sub

  ''' <summary>
  ''' Resets the grid's behaviour, colours and size and adds the meStyle cell styles. iCols is the
  ''' final column count, and iFixedRowHeight is the number of 16-pixel units in the header row
  ''' height. Editing is switched on for the whole grid here so that the per-column AllowEditing set
  ''' by FlxFmtCol decides which columns accept input.
  ''' </summary>
  Public Shared Sub FlxFmtEditable(ByRef ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iCols As Integer, ByVal iFixedRowHeight As Integer)
    Dim oStyle As C1.Win.C1FlexGrid.CellStyle
    Dim oStyleFontUnderline As C1.Win.C1FlexGrid.CellStyle

    ctl.AllowDragging = C1.Win.C1FlexGrid.AllowDraggingEnum.None
    ctl.AllowEditing = True
    ctl.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
    ctl.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
    ctl.AutoResize = False
    ctl.BackColor = System.Drawing.Color.White
    ctl.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.Light3D
    If ctl.Cols.Count > 0 Then
      ' RemoveRange(0, Count - 1) drops all but the last existing column; for example, with 5
      ' columns it removes indices 0 to 3. The Count assignment below then grows or trims the grid
      ' to exactly iCols.
      ctl.Cols.RemoveRange(0, ctl.Cols.Count - 1)
    End If
    ctl.Cols.Count = iCols
    ' There are no fixed columns by default, so FlxFmtFixed and FlxFmtFixedNoSize only act if the
    ' caller raises Cols.Fixed afterwards.
    ctl.Cols.Fixed = 0
    ctl.ExtendLastCol = False
    ctl.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
    ctl.ForeColor = System.Drawing.Color.Black
    ' Enter and Tab both move across the row rather than down, so keyboard entry flows from one
    ' column to the next.
    ctl.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
    ctl.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcrossOut
    ' Only the header row is left; data rows are added after formatting.
    ctl.Rows.Count = 1
    ctl.Rows.Fixed = 1
    ctl.ScrollBars = ScrollBars.Both
    ctl.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Cell
    ctl.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
    ' EmptyArea is the grid space beyond the last row and column, shown light grey against the
    ' white cells.
    ctl.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.EmptyArea).BackColor = System.Drawing.Color.LightGray
    ' *************************************************************************************************
    ctl.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Normal).BackColor = System.Drawing.Color.White
    ctl.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Normal).Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
    ctl.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Normal).ForeColor = System.Drawing.Color.Black
    ' *************************************************************************************************
    ctl.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).BackColor = System.Drawing.Color.LightSteelBlue
    ctl.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
    ctl.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).ForeColor = System.Drawing.Color.Black
    ctl.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.Fixed).TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
    ' *************************************************************************************************
    ' *** ROW SIZING 16 Pixels = 12 pt Text
    ' *************************************************************************************************
    ctl.Rows(0).Height = 16 * iFixedRowHeight
    ' *************************************************************************************************
    oStyle = ctl.Styles.Item(C1.Win.C1FlexGrid.CellStyleEnum.GrandTotal)
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    oStyle.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
    oStyle.ForeColor = System.Drawing.Color.Black
    ' *************************************************************************************************
    ' *** TEXT STRING
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iString.ToString)
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iStringReadOnly.ToString)
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iStringReadOnlyLeft.ToString)
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    oStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
    ' *************************************************************************************************
    ' *** INTEGER
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iIntegerReadOnly.ToString)
    oStyle.DataType = GetType(Integer)
    oStyle = ctl.Styles.Add(meStyle.iInteger.ToString)
    oStyle.DataType = GetType(Integer)
    oStyle = ctl.Styles.Add(meStyle.iIntegerCentre.ToString)
    oStyle.DataType = GetType(Integer)
    oStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
    ' *************************************************************************************************
    ' *** STRING HYPERLINK STYLES
    ' *************************************************************************************************
    oStyleFontUnderline = ctl.Styles.Add(meStyle.iHyperlink.ToString)
    oStyleFontUnderline.DataType = GetType(String)
    oStyleFontUnderline.Font = New Font("Tahoma", 8, FontStyle.Underline)
    oStyleFontUnderline.ForeColor = Color.Blue
    oStyleFontUnderline.BackColor = Color.GhostWhite
    ' *************************************************************************************************
    ' *** INTEGER HYPERLINK STYLES
    ' *************************************************************************************************
    oStyleFontUnderline = ctl.Styles.Add(meStyle.iHyperlinkInteger.ToString)
    oStyleFontUnderline.DataType = GetType(Integer)
    oStyleFontUnderline.Font = New Font("Tahoma", 8, FontStyle.Underline)
    oStyleFontUnderline.ForeColor = Color.Blue
    oStyleFontUnderline.BackColor = Color.GhostWhite
    ' *************************************************************************************************
    ' *** QUANTITY HYPERLINK STYLES
    ' *************************************************************************************************
    oStyleFontUnderline = ctl.Styles.Add(meStyle.iHyperlinkQuantity.ToString)
    oStyleFontUnderline.DataType = GetType(Decimal)
    oStyleFontUnderline.Format = "###,###,##0.000"
    oStyleFontUnderline.Font = New Font("Tahoma", 8, FontStyle.Underline)
    oStyleFontUnderline.ForeColor = Color.Blue
    oStyleFontUnderline.BackColor = Color.GhostWhite
    ' *************************************************************************************************
    ' *** CURRENCY HYPERLINK STYLES
    ' *************************************************************************************************
    oStyleFontUnderline = ctl.Styles.Add(meStyle.iHyperlinkCurrency.ToString)
    oStyleFontUnderline.DataType = GetType(Decimal)
    oStyleFontUnderline.Format = "##,###,###.00;(##,###,###.00)"
    oStyleFontUnderline.Font = New Font("Tahoma", 8, FontStyle.Underline)
    oStyleFontUnderline.ForeColor = Color.Blue
    oStyleFontUnderline.BackColor = Color.GhostWhite
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iStringReadOnlyCentre.ToString)
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    oStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.CenterCenter
    ' *************************************************************************************************
    ' *** CURRENCY
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iCurrency.ToString)
    oStyle.BackColor = System.Drawing.Color.White
    oStyle.DataType = GetType(Decimal)
    ' This is a two-section format: positive values use the first section and negative values the
    ' second. For example, 1234.5 shows as 1,234.50 and -1234.5 as (1,234.50). Because there is no
    ' 0 before the decimal point, 0.5 shows as .50.
    oStyle.Format = "##,###,###.00;(##,###,###.00)"
    ' iFMV sits under the currency heading but uses the three-decimal quantity format, so 1234.5
    ' shows as 1,234.500 and 0 as 0.000.
    oStyle = ctl.Styles.Add(meStyle.iFMV.ToString)
    oStyle.DataType = GetType(Decimal)
    oStyle.Format = "###,###,##0.000"
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iCurrencyReadOnly.ToString)
    ' The read-only currency style repeats the iCurrency type and format, so a format change has
    ' to be made in both places to keep the two columns alike.
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    oStyle.DataType = GetType(Decimal)
    oStyle.Format = "##,###,###.00;(##,###,###.00)"
    ' *************************************************************************************************
    ' *** PLANTING QUANTITY
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iQuantity.ToString)
    oStyle.DataType = GetType(Decimal)
    oStyle.Format = "###,###,##0.000"
    oStyle = ctl.Styles.Add(meStyle.iQuantityReadOnly.ToString)
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    oStyle.DataType = GetType(Decimal)
    oStyle.Format = "###,###,##0.000"
    ' *************************************************************************************************
    ' *** COUNT
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iCount.ToString)
    oStyle.DataType = GetType(Integer)
    ' The count format keeps one guaranteed digit and no decimals, so 1234567 shows as 1,234,567
    ' and 0 as 0.
    oStyle.Format = "###,###,##0"
    oStyle = ctl.Styles.Add(meStyle.iCountReadOnly.ToString)
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    oStyle.DataType = GetType(Integer)
    oStyle.Format = "###,###,##0"
    ' *************************************************************************************************
    ' *** PERCENT
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iPercent.ToString)
    oStyle.DataType = GetType(Decimal)
    ' Percent values are shown as stored, with two decimals and no percent sign or scaling, so
    ' 12.5 shows as 12.50.
    oStyle.Format = "###,###,##0.00"
    oStyle = ctl.Styles.Add(meStyle.iPercentReadOnly.ToString)
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    oStyle.DataType = GetType(Decimal)
    oStyle.Format = "###,###,##0.00"
    ' *************************************************************************************************
    ' *** DATE
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iDateReadOnly.ToString)
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    oStyle.DataType = GetType(DateTime)
    ' The standard "d" format gives the current culture's short date pattern.
    oStyle.Format = "d"
    oStyle = ctl.Styles.Add(meStyle.iDate.ToString)
    oStyle.DataType = GetType(DateTime)
    oStyle.Format = "d"
    ' *************************************************************************************************
    ' *** YEAR
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iYear.ToString)
    oStyle.DataType = GetType(String)
    ' iYear and iCAISCode are identical string styles with the same edit mask; they differ only by
    ' the name used to select them.
    oStyle.EditMask = "9999"
    ' *************************************************************************************************
    ' *** CAIS CODE (TXO)
    ' *************************************************************************************************
    oStyle = ctl.Styles.Add(meStyle.iCAISCode.ToString)
    oStyle.DataType = GetType(String)
    oStyle.EditMask = "9999"
  End Sub

  ''' <summary>
  ''' This array overload takes entry iCol from both sCaption and iWidth, so the arrays are indexed
  ''' by column and need at least iCol + 1 entries.
  ''' </summary>
  Public Shared Sub FlxFmtCol(ByRef ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iStyle As meStyle, ByVal iCol As Integer, ByVal sCaption() As String, ByVal iWidth() As Integer, ByVal bVisible As Boolean)

    FlxFmtCol(ctl, iStyle, iCol, sCaption(iCol), iWidth(iCol), bVisible)

  End Sub

  ''' <summary>
  ''' Caption, width and visibility are always applied, and the Select then sets editability and the
  ''' matching named style, which must already exist from FlxFmtEditable. Every meStyle member has a
  ''' case. An Integer outside 0 to 23 cast to meStyle matches none of them and leaves the column's
  ''' previous editability and style unchanged.
  ''' </summary>
  Public Shared Sub FlxFmtCol(ByRef ctl As C1.Win.C1FlexGrid.C1FlexGrid, ByVal iStyle As meStyle, ByVal iCol As Integer, ByVal sCaption As String, ByVal iWidth As Integer, ByVal bVisible As Boolean)

    ctl.Cols.Item(iCol).Caption = sCaption
    ctl.Cols.Item(iCol).Width = iWidth
    ctl.Cols.Item(iCol).Visible = bVisible
    Select Case iStyle
      Case meStyle.iString
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iString.ToString)
      Case meStyle.iStringReadOnly
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iStringReadOnly.ToString)
      Case meStyle.iStringReadOnlyCentre
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iStringReadOnlyCentre.ToString)
      Case meStyle.iStringReadOnlyLeft
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iStringReadOnlyLeft.ToString)
      Case meStyle.iInteger
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iInteger.ToString)
      Case meStyle.iIntegerCentre
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iIntegerCentre.ToString)
      Case meStyle.iIntegerReadOnly
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iIntegerReadOnly.ToString)
      ' Hyperlink columns are never editable, whatever their data type.
      Case meStyle.iHyperlink
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iHyperlink.ToString)
      Case meStyle.iHyperlinkInteger
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iHyperlinkInteger.ToString)
      Case meStyle.iHyperlinkQuantity
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iHyperlinkQuantity.ToString)
      Case meStyle.iHyperlinkCurrency
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iHyperlinkCurrency.ToString)
      Case meStyle.iCurrency
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iCurrency.ToString)
      Case meStyle.iCurrencyReadOnly
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iCurrencyReadOnly.ToString)
      Case meStyle.iQuantity
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iQuantity.ToString)
      Case meStyle.iQuantityReadOnly
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iQuantityReadOnly.ToString)
      Case meStyle.iCount
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iCount.ToString)
      Case meStyle.iCountReadOnly
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iCountReadOnly.ToString)
      Case meStyle.iPercent
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iPercent.ToString)
      Case meStyle.iPercentReadOnly
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iPercentReadOnly.ToString)
      Case meStyle.iDate
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iDate.ToString)
      Case meStyle.iDateReadOnly
        ctl.Cols.Item(iCol).AllowEditing = False
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iDateReadOnly.ToString)
      Case meStyle.iYear
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iYear.ToString)
      Case meStyle.iCAISCode
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iCAISCode.ToString)
      Case meStyle.iFMV
        ctl.Cols.Item(iCol).AllowEditing = True
        ctl.Cols.Item(iCol).Style = ctl.Styles.Item(meStyle.iFMV.ToString)
    End Select

  End Sub

  ''' <summary>
  ''' Applies an iFixedCols style (GhostWhite, left-aligned, size 8) to the data cells of every
  ''' fixed column, then auto-sizes each of those columns. Only rows present at the time of the call
  ''' are styled, so rows added later keep the default look. If Cols.Fixed is still 0, as
  ''' FlxFmtEditable leaves it, the loops do nothing.
  ''' </summary>
  Public Shared Sub FlxFmtFixed(ByRef ctl As C1.Win.C1FlexGrid.C1FlexGrid)

    Dim x As Integer
    Dim y As Integer
    Dim oStyle As C1.Win.C1FlexGrid.CellStyle

    oStyle = ctl.Styles.Add("iFixedCols")
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    oStyle.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular)
    oStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
    For x = 0 To (ctl.Cols.Fixed - 1)
      ' Starting at Rows.Fixed leaves the header cells with the grid's Fixed style.
      For y = ctl.Rows.Fixed To (ctl.Rows.Count - 1)
        ctl.SetCellStyle(y, x, oStyle)
      Next
      ' Auto-sizing replaces any width that FlxFmtCol gave this column.
      ctl.AutoSizeCol(x)
    Next

  End Sub

  ''' <summary>
  ''' Applies the same styling as FlxFmtFixed but without AutoSizeCol, so fixed columns keep the
  ''' widths already set, for example by FlxFmtCol.
  ''' </summary>
  Public Shared Sub FlxFmtFixedNoSize(ByRef ctl As C1.Win.C1FlexGrid.C1FlexGrid)

    Dim x As Integer
    Dim y As Integer
    Dim oStyle As C1.Win.C1FlexGrid.CellStyle

    oStyle = ctl.Styles.Add("iFixedCols")
    oStyle.BackColor = System.Drawing.Color.GhostWhite
    oStyle.Font = New System.Drawing.Font("", 8.0!, System.Drawing.FontStyle.Regular)
    oStyle.TextAlign = C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter
    For x = 0 To (ctl.Cols.Fixed - 1)
      For y = ctl.Rows.Fixed To (ctl.Rows.Count - 1)
        ctl.SetCellStyle(y, x, oStyle)
      Next
    Next

  End Sub

End Class
