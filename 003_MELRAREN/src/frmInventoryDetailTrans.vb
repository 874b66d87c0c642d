' Provides a modal dialog in which an account's inventory amount is split across grid rows, each
' holding an optional transaction type, a commodity, a quantity and an amount. InitializeForm must
' be called before the form is shown; it picks the inventory account, shows or hides the Year
' column, formats and fills the grid from the details passed in, and sets the target amount to
' their sum. While editing, CalcTotals recomputes the totals and the remaining amount, and the OK
' button is enabled only when the total amount is not zero. Navigation handlers wrap between rows,
' add a row past the end and prefill it with the remaining amount. OK rebuilds the details from
' the grid, and the caller reads them through InventoryDetails.
#Region " Imports "
Option Strict Off
Imports System.Math
#End Region
Friend Class frmInventoryDetailTrans

#Region " Windows Form Designer generated code "

	''' <summary>
	''' The designer's InitializeComponent must run here before InitializeForm, because
	''' InitializeForm touches the grid and the other controls it creates.
	''' </summary>
	Public Sub New()
        MyBase.New()
        InitializeComponent()

	End Sub
#End Region

#Region " Properties "
    ''' <summary>
    ''' Until OK succeeds, this is the object passed to InitializeForm. Each MapToObjects run
    ''' that validates every row replaces it with a new instance built from the grid.
    ''' </summary>
    Public ReadOnly Property InventoryDetails() As clsGXInventoryDetails
        Get
            Return mobjInventoryDetails
        End Get
    End Property
#End Region

#Region " Private variables "
    ''' <summary>
    ''' The account passed in; its TypeCode picks mstrType, and it is used to find the inventory
    ''' account.
    ''' </summary>
    Private mobjAccount As clsGXAccounts
    ''' <summary>
    ''' The inventory account found from mobjAccount; it supplies the captions, the commodity type
    ''' and the AccountID used to look up the default commodity.
    ''' </summary>
    Private mobjInventoryAccount As clsGXAccounts
    ''' <summary>
    ''' Filters the commodity list; value 4 together with mstrType "S" turns on the Year column.
    ''' </summary>
    Private mintCommodityType As Integer
    Private mobjInventoryDetails As clsGXInventoryDetails
    ''' <summary>
    ''' Set to "S" for type code "I" and "P" for "E"; any other code leaves it Nothing. When the
    ''' Year column is hidden, MapToObjects writes it as every detail's transaction type.
    ''' </summary>
    Private mstrType As String
    ''' <summary>
    ''' Filled by CalcTotals, which rebuilds all three totals from every data row each time it runs.
    ''' </summary>
    Private mdecTotalQuantity As Decimal
    Private mdecTotalAmount As Decimal
    ''' <summary>
    ''' Target amount in ctxtAmount minus the summed row amounts, or minus the sum alone when
    ''' ctxtAmount is empty; GridNavigate uses it to prefill new rows.
    ''' </summary>
    Private mdecTotalRemaining As Decimal

    ''' <summary>
    ''' Chooses whether Year or commodity is the first editable column everywhere the cursor is
    ''' placed.
    ''' </summary>
    Private mblnShowYear As Boolean = False
    ''' <summary>
    ''' Set only at the end of InitializeForm, so the selection changes made during setup do not run
    ''' GridNavigate.
    ''' </summary>
    Private mblnLoaded As Boolean
    ''' <summary>
    ''' Last commodity used on the inventory account. FormatGrid clears it to empty when the
    ''' commodity list lacks it, and AddRow and GridRemoveRow write it into fresh rows.
    ''' </summary>
    Private mstrDefaultAgriStabilityCommodityID As String
    '***********************************************************************
    ' Names of format captions and columns for the current language
    '***********************************************************************
    Private mastrCols() As String = {"", "Year", "Grade", "Quantity", "Amount", ""} '$PL-S
#End Region

#Region " Enumerations "
    ''' <summary>
    ''' Grid column indices. First and Last are one-pixel columns, and GridNavigate treats landing
    ''' on them as moving past the left or right edge of a row. Delete is index 6, so the grid is
    ''' formatted with 7 columns.
    ''' </summary>
    Private Enum menmCols
        First = 0
        Year = 1
        AgriStabilityCommodityID
        Quantity
        Amount
        Last
        Delete
    End Enum
#End Region

#Region " Initialize form "
    ''' <summary>
    ''' The call order matters: FillFrenchCaptions sets the header texts before FormatGrid reads
    ''' them, FormatGrid sets the commodity list and clears an unusable default before FillGrid and
    ''' AddRow use it, and CalcTotals runs before the amount box is seeded. The function always
    ''' returns True.
    ''' </summary>
    Public Function InitializeForm(
		ByVal objAccount As clsGXAccounts, _
        ByVal objInventoryDetails As clsGXInventoryDetails) As Boolean

		AESetupBase(Me)

		'Set class variables passed in
		mobjAccount = objAccount
        Select Case mobjAccount.TypeCode
            Case "I"
                mstrType = "S"
            Case "E"
                mstrType = "P"
        End Select

        'find the inventory account.
        mobjInventoryAccount = mobjAccount.GetInventoryAccount

        mintCommodityType = mobjInventoryAccount.AgriStabilityCommodityType

        ' A code that is absent from the commodity list is cleared later in FormatGrid.
        mstrDefaultAgriStabilityCommodityID = mgrGXTransactions.GetLastAgriStabilityCommodityIDUsedByAccountID(mobjInventoryAccount.AccountID)

        'We only want the year on livestock and sales.
        If mintCommodityType = 4 And mstrType = "S" Then
            mblnShowYear = True
        End If

        '---record the old inventory details values for comparison
        mobjInventoryDetails = objInventoryDetails

        utlForm.SetTabOnEnterSingle(ctxtAmount)
        FillFrenchCaptions()
        SetCaptions()
        SetMasks()
        FormatGrid()
        FillGrid()
        CalcTotals()
        GridPeek()

        ' Seeds the target with the sum of the existing rows, so remaining starts at zero; for
        ' example, rows of 100 and 50 give a target of 150. Setting the value raises ValueChanged,
        ' which calls CalcTotals again.
        ctxtAmount.Value = mdecTotalAmount

        ' Row 1 is always the first data row, because row 0 is the header and FillGrid adds at
        ' least one row.
        cflxMain.Row = 1
        If mblnShowYear Then
            cflxMain.Col = menmCols.Year
        Else
            cflxMain.Col = menmCols.AgriStabilityCommodityID
        End If

		AESetupResize()

        mblnLoaded = True
		Return True

	End Function

	''' <summary>
	''' Caption and quantity unit label both come from the inventory account, not from the account
	''' passed in.
	''' </summary>
	Private Sub SetCaptions()
		lblAccount.Text = mobjInventoryAccount.AccountString
        lblQuantityLabel.Text = mobjInventoryAccount.QuantityLabel

    End Sub

	Private Sub SetMasks()
		utlForm.FormatC1Currency(ctxtAmount)
	End Sub
#End Region

#Region " Grid "
	''' <summary>
	''' Format the C1FlexGrid
	''' </summary>
	Private Sub FormatGrid()

		With cflxMain
			' Seven columns, one for each menmCols value.
			utlForm.FlxFmtEditable(cflxMain, 7)
			' Leaves only the header row; data rows are added later by AddRow.
			.Rows.Count = 1
			utlForm.FlxFmtColEditable(cflxMain, menmCols.First, "", 1, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
            ' The Year column is visible only when mblnShowYear is set, and the commodity column
            ' then shrinks from 360 to 240 to share the width.
            utlForm.FlxFmtColQuantityEditable(cflxMain, menmCols.Year, mastrCols(menmCols.Year), 120, mblnShowYear, 1)
            If mblnShowYear Then
                utlForm.FlxFmtColEditable(cflxMain, menmCols.AgriStabilityCommodityID, mastrCols(menmCols.AgriStabilityCommodityID), 240, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
            Else
                utlForm.FlxFmtColEditable(cflxMain, menmCols.AgriStabilityCommodityID, mastrCols(menmCols.AgriStabilityCommodityID), 360, True, C1.Win.C1FlexGrid.TextAlignEnum.LeftCenter)
            End If
            utlForm.FlxFmtColQuantityEditable(cflxMain, menmCols.Quantity, mastrCols(menmCols.Quantity), 96, True, 3) 'arreglo error datatype
            utlForm.FlxFmtColCurrencyEditable(cflxMain, menmCols.Amount, mastrCols(menmCols.Amount), 96, True)
            ' Sentinel column at the right edge; reaching it triggers the row-advance logic in
            ' GridNavigate.
            utlForm.FlxFmtColQuantityEditable(cflxMain, menmCols.Last, "", 1, True, 1)
            utlForm.FlxFmtColButton(cflxMain, menmCols.Delete, 20)
            'add style to year column.
            cflxMain.Styles.Add("c" & menmCols.Year)
			' Both styles store cell values as strings, so the codes written by AddRow and
			' FillGrid are compared as text against the lists.
			With cflxMain.Styles( _
			 "c" & menmCols.Year)
				.DataType = GetType(String)
				.DataMap = mgrGXStatic.StIDictionary(mgrGXStatic.genmIStatic.AgriStabilityCommodityType)
			End With
			cflxMain.Cols(menmCols.Year).Style = _
			 cflxMain.Styles("c" & menmCols.Year)

            'add style to commodity column.
            cflxMain.Styles.Add("c" & menmCols.AgriStabilityCommodityID)
            With cflxMain.Styles("c" & menmCols.AgriStabilityCommodityID)
                .DataType = GetType(String)
                .DataMap = mgrGXStatic.StIDictionary(mgrGXStatic.genmIStatic.AgriStabilityCommodityType)
            End With
            cflxMain.Cols(menmCols.AgriStabilityCommodityID).Style = _
                cflxMain.Styles("c" & menmCols.AgriStabilityCommodityID)

            'set the transaction type.
            .Cols(menmCols.Year).DataMap = mgrGXStatic.StGetGridList( _
             mgrGXStatic.genmSStatic.InventoryTransactionType, _
             mgrGXStatic.genmDropDownOptions.AddNoneTop, False)
            ' When details were passed in, they also go to the list builder along with the
            ' commodity type.
            If mobjInventoryDetails Is Nothing Then
                'fill the commodity list.
                .Cols(menmCols.AgriStabilityCommodityID).DataMap = mgrGXAgriStability.GetCommoditiesAsGridList(mintCommodityType, True)
            Else
                'fill the commodity list.
                .Cols(menmCols.AgriStabilityCommodityID).DataMap = mgrGXAgriStability.GetCommoditiesAsGridList(mintCommodityType, mobjInventoryDetails, True)
            End If

            ' Clears a default commodity that the list cannot display, so new rows start with an
            ' empty commodity instead.
            If .Cols(menmCols.AgriStabilityCommodityID).DataMap.Contains(mstrDefaultAgriStabilityCommodityID) = False Then
                mstrDefaultAgriStabilityCommodityID = String.Empty
            End If

            .AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.Columns
        End With

	End Sub

    ''' <summary>
    ''' Rejects out-of-range text in the numeric columns: three decimals for quantity and two for
    ''' amount. Setting e.Cancel keeps the editor open on the bad value.
    ''' </summary>
    Private Sub cflxMain_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles cflxMain.ValidateEdit
        Dim blnValid As Boolean = True

        Select Case CType(cflxMain.Col, menmCols)
            Case menmCols.Quantity
                blnValid = utlForm.ValidateDecimalText(cflxMain.Editor.Text, -99999999.999D, 99999999.999D)
            Case menmCols.Amount
                blnValid = utlForm.ValidateDecimalText(cflxMain.Editor.Text, -99999999.99D, 99999999.99D)
        End Select
        e.Cancel = Not blnValid

    End Sub

	''' <summary>
	''' Fills the grid with all of the components.
	''' </summary>
	Private Sub FillGrid()

		' A Nothing or empty detail list still produces one blank row, so the grid never starts
		' without a data row.
		If mobjInventoryDetails Is Nothing OrElse mobjInventoryDetails.Details.Count = 0 Then
			AddRow()
		Else
			' AddRow selects each new row, so cflxMain.Row points at the row being filled.
			For Each objInventoryDetail As clsGXInventoryDetail In mobjInventoryDetails.Details
				AddRow()
                If mblnShowYear Then
                    cflxMain(cflxMain.Row, menmCols.Year) = objInventoryDetail.InventoryTransactionType
                End If
                If objInventoryDetail.AgriStabilityCommodityID <> String.Empty Then
                    cflxMain(cflxMain.Row, menmCols.AgriStabilityCommodityID) = objInventoryDetail.AgriStabilityCommodityID
                Else
                    cflxMain(cflxMain.Row, menmCols.AgriStabilityCommodityID) = String.Empty
                End If

                cflxMain(cflxMain.Row, menmCols.Quantity) = objInventoryDetail.Quantity
                cflxMain(cflxMain.Row, menmCols.Amount) = objInventoryDetail.Amount
            Next
        End If
        ' The totals set by AddRow decide whether OK starts enabled.
        SetButtons()
	End Sub

	''' <summary>
	''' Validates every row from top to bottom and stops at the first invalid one after its message,
	''' leaving mobjInventoryDetails unchanged. Rows where quantity and amount are both zero are
	''' skipped, so a grid of blank rows yields an empty Details list instead of a failure.
	''' </summary>
	Private Function MapToObjects() As Boolean
        '---Produce objInventoryDetails from the grid.
        Dim objInventoryDetails As New clsGXInventoryDetails
        objInventoryDetails.Details = New List(Of clsGXInventoryDetail)

        For iRow As Integer = 1 To cflxMain.Rows.Count - 1
            If Not IsRowValid(iRow) Then
                Return (False)
            End If

            If Not IsRowEmpty(iRow) Then
                Dim objDetail As New clsGXInventoryDetail
                ' With the Year column hidden, each detail gets mstrType instead of the cell
                ' value.
                If mblnShowYear Then
                    objDetail.InventoryTransactionType = CStr(cflxMain(iRow, menmCols.Year))
                Else
                    'this is already set from earlier in the bloody grid.
                    objDetail.InventoryTransactionType = mstrType
                End If
                objDetail.AgriStabilityCommodityID = CStr(cflxMain(iRow, menmCols.AgriStabilityCommodityID))
                objDetail.Quantity = CDec(cflxMain(iRow, menmCols.Quantity))
                objDetail.Amount = CDec(cflxMain(iRow, menmCols.Amount))
                objInventoryDetails.Details.Add(objDetail)
            End If
        Next iRow
        ' Replaced only after every row passes, so a failed OK leaves the previous details in
        ' place.
        mobjInventoryDetails = objInventoryDetails

        Return (True)
	End Function
#End Region

#Region " Flex C1 Grid "

    ''' <summary>
    ''' The Static flag persists across calls on this form, so the autofill runs only on the first
    ''' entry into the grid. If row 1's amount is still 0, it receives the target amount; for
    ''' example, a target of 500 fills row 1 with 500. Totals are not recalculated in this step.
    ''' </summary>
    Private Sub cflxMain_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cflxMain.Enter
        Static mblnAutoFill As Boolean
        If Not mblnAutoFill Then
            'only do this once.
            If ctxtAmount.ValueIsDbNull Then
                ctxtAmount.Value = 0
            End If
            If CDec(cflxMain.Item(1, menmCols.Amount)) = 0 Then
                cflxMain.Item(1, menmCols.Amount) = CDec(ctxtAmount.Value)
            End If
            mblnAutoFill = True
        End If

        ' Entering on the First sentinel moves the cursor to the first editable column; any other
        ' column starts editing.
        If cflxMain.Col = 0 Then
            If mblnShowYear Then
                cflxMain.Col = menmCols.Year
            Else
                cflxMain.Col = menmCols.AgriStabilityCommodityID
            End If
        Else
            StartEditing()
        End If
    End Sub

	''' <summary>
	''' AfterRowColChange is also handled by agxFlexGrid_AfterRowColChange, so GridPeek runs on
	''' every move, even during loading.
	''' </summary>
	Private Sub cflxMain_AfterRowColChange(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles cflxMain.AfterRowColChange
		If mblnLoaded Then
			GridNavigate()
		End If
	End Sub

	''' <summary>
	''' Set the current grid cell for what's happening.
	''' </summary>
	''' <remarks>Should be called when the cell, row, or column, 
	''' or the editor changes.</remarks>
	Private Sub GridNavigate()
		' Moving left onto the First column wraps to the Amount cell of the previous row. On row 1
		' the cursor is set back to the first editable column and focus leaves the grid for
		' Cancel.
		If cflxMain.Col = 0 Then
			If cflxMain.Row <= 1 Then
                If mblnShowYear Then
                    cflxMain.Col = menmCols.Year
                Else
                    cflxMain.Col = menmCols.AgriStabilityCommodityID
                End If
                btnCancel.Focus()
                Exit Sub
            Else
                cflxMain.Select(cflxMain.Row - 1, menmCols.Amount, True)
            End If
        End If

        ' Moving right onto the Last column goes to the next row's first editable column. On the
        ' last row, an empty row keeps the cursor in that row, and a filled row causes a new row
        ' to be added.
        If cflxMain.Col = menmCols.Last Then
            If cflxMain.Row < cflxMain.Rows.Count - 1 Then
                If mblnShowYear Then
                    cflxMain.Select(cflxMain.Row + 1, menmCols.Year, True)
                Else
                    cflxMain.Select(cflxMain.Row + 1, menmCols.AgriStabilityCommodityID, True)
                End If
            Else
                If IsRowEmpty(cflxMain.Row) Then
                    If mblnShowYear Then
                        cflxMain.Col = menmCols.Year
                    Else
                        cflxMain.Col = menmCols.AgriStabilityCommodityID
                    End If
                Else
                    cflxMain.Col = menmCols.Amount
                    AddRow()
                    ' For example, a target of 300 with rows totalling 200 prefills the new row
                    ' with 100, and CalcTotals then brings remaining to 0. When nothing remains,
                    ' focus moves to OK.
                    If mdecTotalRemaining = 0 Then
                        btnOk.Focus()
                    Else
                        cflxMain(cflxMain.Rows.Count - 1, menmCols.Amount) = mdecTotalRemaining
                        CalcTotals()
                    End If
                    SetButtons()
                    Exit Sub
                End If
            End If
        End If

        ' Reached for ordinary cell moves and for the wrap to the previous row.
        StartEditing()
    End Sub

    ''' <summary>
    ''' Start editing.
    ''' </summary>
    ''' <returns>Whether we started editing successfully.</returns>
    Private Function StartEditing() As Boolean
        'start editing.
        'make sure we aren't already editing.
        If cflxMain.Editor IsNot Nothing Then
            ' Returns False when an editor is already open, so a second editor is not started.
            Return (False)
        End If
        'make sure we can be editing.
        If Not CanEditGrid() Then
            Return (False)
        End If

        ' Combo columns are not opened here; the Space handler in cflxMain_KeyDown drops their
        ' lists.
        If cflxMain.Col <> menmCols.Year And cflxMain.Col <> menmCols.AgriStabilityCommodityID Then
            cflxMain.StartEditing()
        End If
        Return (True)
    End Function

    ''' <summary>
    ''' Checks to see if we can edit the current grid cell
    ''' </summary>
    ''' <returns>True if we can edit, otherwise False</returns>
    ''' <remarks></remarks>
    Private Function CanEditGrid() As Boolean
        'kind of wild...
        'editing occurs in two cases:
        '1 - someone clicks on the grid
        '2 - someone starts typing into the grid
        '   either automatically or with the Start Editing
        '   function
        If cflxMain.Col = menmCols.Delete Then
            Return (False)
        End If
        Return (True)
    End Function

    ''' <summary>
    ''' Shades the editor, caps the typed length of the numeric editors, and for combo editors shows
    ''' each new selection through agxEditorValueMemberChanged.
    ''' </summary>
    Private Sub cflxMain_SetupEditor(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxMain.SetupEditor
        If TypeOf cflxMain.Editor Is ComboBox Then
            DirectCast(cflxMain.Editor, ComboBox).BackColor = Color.WhiteSmoke
        Else
            DirectCast(cflxMain.Editor, TextBox).BackColor = Color.WhiteSmoke
        End If

        Select Case e.Col
            Case menmCols.Quantity
                DirectCast(cflxMain.Editor, TextBox).MaxLength = 13
            Case menmCols.Amount
                DirectCast(cflxMain.Editor, TextBox).MaxLength = 14
        End Select
        If cflxMain.Editor.GetType.IsSubclassOf(GetType(System.Windows.Forms.ComboBox)) Then
            AddHandler DirectCast(cflxMain.Editor, System.Windows.Forms.ComboBox).SelectedValueChanged, AddressOf agxEditorValueMemberChanged
        End If
    End Sub

    ''' <summary>
    ''' Only quantity and amount affect the totals, so edits to combo columns skip the
    ''' recalculation.
    ''' </summary>
    Private Sub cflxMain_AfterEdit(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxMain.AfterEdit
        If e.Col = menmCols.Quantity Or e.Col = menmCols.Amount Then
            CalcTotals()
        End If
    End Sub

    ''' <summary>
    ''' Enables OK only when the summed amount is not zero; for example, rows of +100 and -100 total
    ''' 0 and leave OK disabled.
    ''' </summary>
    Private Sub SetButtons()
        If mdecTotalAmount = 0 Then
            btnOk.Enabled = False
        Else
            btnOk.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Sums every data row, including blank ones, which add zero. For example, a target of 1000
    ''' with rows of 400 and 250 gives a total of 650 and a remaining of 350. Negative totals are
    ''' shown in parentheses, and a zero quantity total shows as blank.
    ''' </summary>
    Private Sub CalcTotals()
		Dim iRow As Integer
		mdecTotalQuantity = 0
		mdecTotalAmount = 0
		mdecTotalRemaining = 0
        For iRow = 1 To cflxMain.Rows.Count - 1
            mdecTotalQuantity += CDec(cflxMain.Item(iRow, menmCols.Quantity))
            mdecTotalAmount += CDec(cflxMain.Item(iRow, menmCols.Amount))
        Next
        If ctxtAmount.ValueIsDbNull Then
            mdecTotalRemaining = -mdecTotalAmount
        Else
            mdecTotalRemaining = CDec(ctxtAmount.Value) - mdecTotalAmount
        End If

        lblTotalQuantity.Text = mdecTotalQuantity.ToString("##,###,##0.000;(##,###,##0.000);#")
        lblTotalAmount.Text = mdecTotalAmount.ToString("##,###,###.00;(##,###,###.00)")
        lblTotalRemaining.Text = mdecTotalRemaining.ToString("##,###,###.00;(##,###,###.00)")
        SetButtons()

	End Sub

	''' <summary>
	''' Appends a row with default values: type "S", the default commodity, zero quantity and
	''' amount, and the red-cross image in Delete. It then recalculates totals, which also resets
	''' the OK button.
	''' </summary>
	Private Sub AddRow()
		With cflxMain
			.Rows.Count += 1

			'select the new row.
            If mblnShowYear Then
                .Select(.Rows.Count - 1, menmCols.Year, True)
            Else
                .Select(.Rows.Count - 1, menmCols.AgriStabilityCommodityID, True)
            End If
            .Item(.Rows.Count - 1, menmCols.Year) = "S"
            .Item(.Rows.Count - 1, menmCols.AgriStabilityCommodityID) = mstrDefaultAgriStabilityCommodityID
            .Item(.Rows.Count - 1, menmCols.Quantity) = 0
            .Item(.Rows.Count - 1, menmCols.Amount) = 0
            .Item(.Rows.Count - 1, menmCols.Delete) = utlForm.menmButtonImages.intGridRedCross
        End With
        CalcTotals()

    End Sub
#End Region

#Region " Flex C1 Grid events "
    ''' <summary>
    ''' A mouse press on a data row's Delete column removes that row; presses on the header row are
    ''' ignored.
    ''' </summary>
    Private Sub cflxMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cflxMain.MouseDown
        Dim iCol As Integer
        If cflxMain.Row > 0 Then
            iCol = cflxMain.Col
            Select Case iCol
                Case menmCols.Delete
                    GridRemoveRow()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Writes the display text of the current cell's mapped value to the shared status label; cells
    ''' in columns without a DataMap leave the label unchanged. Ampersands are doubled so the label
    ''' shows them literally instead of as mnemonics.
    ''' </summary>
    Private Sub GridPeek()
        If cflxMain.Row >= 0 And cflxMain.Col >= 0 Then
            If cflxMain.Item(cflxMain.Row, cflxMain.Col) IsNot Nothing Then
                If cflxMain.Cols(cflxMain.Col).DataMap IsNot Nothing Then
                    'use Replace to handle amperstamps.
                    glbSettings.GridPeek.Text = Replace(CStr(cflxMain.Cols(cflxMain.Col).DataMap(cflxMain.Item(cflxMain.Row, cflxMain.Col))), "&", "&&", 1, , CompareMethod.Binary)
                End If
            End If
        End If
    End Sub

    Private Sub agxFlexGrid_AfterRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs) Handles cflxMain.AfterRowColChange
        GridPeek()
    End Sub

    ''' <summary>
    ''' Shows the selected item's text, not its code.
    ''' </summary>
    Private Sub agxEditorValueMemberChanged(ByVal sender As Object, ByVal e As EventArgs)
        'whenever the editor is displayed or changed, write the editor text into the status bar.
        'But I want to write the value member into the status bar, but I haven't figured
        'out how to get the valuemember in a combobox programatically.
        glbSettings.GridPeek.Text = Replace(CStr(DirectCast(sender, ComboBox).SelectedItem), "&", "&&", 1, , CompareMethod.Binary)
    End Sub

    ''' <summary>
    ''' removes the current row.
    ''' </summary>
    Private Sub GridRemoveRow()
        ' Commits any open edit first. Rows.Count includes the header, so more than 2 means at
        ' least two data rows and the current row can be removed; the last data row is reset to
        ' defaults instead.
        With cflxMain
            cflxMain.FinishEditing()
            If .Rows.Count > 2 Then
                .Rows.Remove(.Row)
            Else
                .Item(.Row, menmCols.Year) = "S"
                .Item(.Row, menmCols.AgriStabilityCommodityID) = mstrDefaultAgriStabilityCommodityID
                .Item(.Row, menmCols.Quantity) = 0
                .Item(.Row, menmCols.Amount) = 0
            End If
        End With
        CalcTotals()
    End Sub
#End Region

#Region " Validations "
    ''' <summary>
    ''' Checks to see if the iRow number given is empty or not.
    ''' </summary>
    ''' <param name="iRow">The iRow number to check.</param>
    ''' <returns>True if row is empty.</returns>
    ''' <remarks></remarks>
    Private Function IsRowEmpty(ByVal iRow As Integer) As Boolean
        ' Only quantity and amount decide emptiness; a row with a commodity but zeros in both
        ' counts as empty.
        If CDec(cflxMain.Item(iRow, menmCols.Quantity)) = 0 _
         And CDec(cflxMain.Item(iRow, menmCols.Amount)) = 0 Then
            Return (True)
        End If
        Return (False)
    End Function

    ''' <summary>
    ''' Rejects a nonzero quantity with a zero amount, and any quantity and amount of opposite sign.
    ''' For example, a quantity of -5 with an amount of 100 gives a product of -500 and fails, while
    ''' a quantity of 0 with an amount of 100 passes.
    ''' </summary>
    Private Function IsRowValid(ByVal iRow As Integer) As Boolean
        If CDec(cflxMain.Item(iRow, menmCols.Quantity)) <> 0 _
         And CDec(cflxMain.Item(iRow, menmCols.Amount)) = 0 Then
            utlMsg.ShowErrorMessage(1001591973, "", "")
            Return (False)

        ElseIf (CDec(cflxMain.Item(iRow, menmCols.Quantity)) * CDec(cflxMain.Item(iRow, menmCols.Amount)) < 0) Then
            utlMsg.ShowErrorMessage(-1405228409, "", "")
            Return (False)
        End If

        Return (True)
    End Function
#End Region


#Region "Buttons"
    ''' <summary>
    ''' The dialog stays open when mapping fails, so the user can correct the row named in the
    ''' message.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If Me.Save Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Leaves mobjInventoryDetails as it was, so the caller still sees the object it passed in.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' Only rebuilds the details from the grid; nothing is persisted here.
    ''' </summary>
    Private Function Save() As Boolean

        If Not MapToObjects() Then
            Return False
        End If

        Return True
    End Function
#End Region

#Region "Kbd"

    ''' <summary>
    ''' Space on a combo column opens the editor if needed and drops its list, because StartEditing
    ''' never opens these columns.
    ''' </summary>
    Private Sub cflxMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cflxMain.KeyDown
        If (cflxMain.Col = menmCols.AgriStabilityCommodityID) Or (cflxMain.Col = menmCols.Year) Then
            If (e.KeyCode = Keys.Space) Then
                If cflxMain.Editor Is Nothing Then
                    cflxMain.StartEditing()
                End If
                DirectCast(cflxMain.Editor, ComboBox).DroppedDown = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Changing the target amount updates the remaining total at once.
    ''' </summary>
    Private Sub ctxtAmount_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ctxtAmount.ValueChanged
        CalcTotals()
    End Sub

#End Region

#Region " Languages "
	''' <summary>
	''' Fills the French captions on the form.
	''' </summary>
	Private Sub FillFrenchCaptions()
        ' The Edit Grades caption is loaded for both languages; the remaining captions are
        ' replaced only when the language is not English.
        btnEditGrades.Text = utlMsg.GetString(-1380509890, "", "", "") ' "&Edit AgriStability Grades..."
        If prxLanguage.IsEnglish Then
            Exit Sub
        End If

        Me.Text = "Détails des stocks" 'frmInventoryDetailTrans $PL-OO 
        btnOk.Text = "&OK" '$PL-B
        btnCancel.Text = "A&nnuler" '$PL-B
        Label9.Text = "Totaux :" '$PL-C
        Label10.Text = "Quantité" '$PL-C
        lblAmount.Text = "Montant" '$PL-C
        Label1.Text = "Unité" '$PL-C
        Label4.Text = "Montant total :" '$PL-C
        Label3.Text = "Restant" '$PL-C
        lblQuantityWarning.Text = "Les quantités fixées à 0,00 n'ajusteront pas les stocks." '$PL-C
        '- Column headers
        mastrCols(menmCols.First) = "" '$PL-C
        ' These headers must be set before FormatGrid runs, since FormatGrid reads mastrCols once.
        mastrCols(menmCols.Year) = "Année" '$PL-GC
        mastrCols(menmCols.AgriStabilityCommodityID) = "Grade" '$PL-GC
        mastrCols(menmCols.Quantity) = "Quantité" '$PL-GC
        mastrCols(menmCols.Amount) = "Montant" '$PL-GC
        mastrCols(menmCols.Last) = "" '$PL-C
    End Sub
#End Region


    ''' <summary>
    ''' Opens the commodity list editor modally, then reloads the commodity list and blanks any row
    ''' whose commodity is no longer in it. The list form is disposed on both paths.
    ''' </summary>
    Private Sub btnEditGrades_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditGrades.Click

        Dim frmAgriStabilityCommodityList As New frmAgriStabilityCommodityList

        If Not (frmAgriStabilityCommodityList.InitializeForm(mobjInventoryAccount.AgriStabilityCommodityType)) Then

            ' When setup of the list form fails, the error is shown and the grid's commodity list
            ' is not reloaded.
            glbError.ShowError

        Else

            frmAgriStabilityCommodityList.ShowDialog()

            Dim oListDictionary As Collections.Specialized.ListDictionary
            If mobjInventoryDetails Is Nothing Then
                oListDictionary = mgrGXAgriStability.GetCommoditiesAsGridList(mintCommodityType, True)
            Else
                oListDictionary = mgrGXAgriStability.GetCommoditiesAsGridList(mintCommodityType, mobjInventoryDetails, True)
            End If
            ' Replacing the DataMap alone would leave the old codes in cells; the loop below
            ' clears the codes the new list lacks.
            cflxMain.Cols(menmCols.AgriStabilityCommodityID).DataMap = oListDictionary
            For iRow As Integer = 1 To cflxMain.Rows.Count - 1
                If oListDictionary.Contains(CStr(cflxMain.Item(iRow, menmCols.AgriStabilityCommodityID))) = False Then
                    cflxMain.Item(iRow, menmCols.AgriStabilityCommodityID) = String.Empty
                End If
            Next

        End If
        frmAgriStabilityCommodityList.Dispose()

    End Sub

End Class
