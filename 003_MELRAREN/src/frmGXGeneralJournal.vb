' Provides a general journal entry window: a header with date, reference, description and internal
' notes, plus a flex grid where each row holds an account, a description, a quantity and either a
' debit or a credit. Grid events check accounts and amounts as the user moves between cells, keep
' the debit and credit total labels current, and add or remove rows through the Add and Delete
' button columns. Handlers that react to grid and description changes are detached with
' RemoveHandlers and reattached with AddHandlers around changes made in code, so those changes do
' not re-enter validation or mark the form dirty. SaveData maps the grid to a header and a detail
' list, then either inserts a new transaction or, in edit mode, calls ReverseInsertTransaction
' against the loaded transaction ID; after a successful save the form is reset for another entry.
Imports C1.Win.C1FlexGrid

Friend Class frmGXGeneralJournal

	''' <summary>
	''' Grid column positions. Data rows start at grid row 1, and row 0 is the header. Blank (6) is
	''' the column that Enter and Tab treat as the end of a row. Delete and Add hold button images.
	''' ColCount (9) is passed to the formatter as the total column count.
	''' </summary>
	Public Enum menmCols As Integer
		RowID = 0
		Account = 1
		Description = 2
		Quantity = 3
		Debit = 4
		Credit = 5
		Blank = 6
		Delete = 7
		Add = 8
		ColCount = 9
	End Enum

	''' <summary>
	''' Header object and detail list built by MapFromForm and handed to the save calls; both are
	''' rebuilt on every save attempt.
	''' </summary>
	Private mobjTransaction As clsGXTransactions
	Private mlstTransactionDetails As List(Of clsGXTransactionDetails)
	''' <summary>
	''' Internal notes change only through the notes dialog and are carried into the header on save.
	''' </summary>
	Private mstrInternalNotes As String
	''' <summary>
	''' Set only in edit mode. EditLoad replaces it with the loaded transaction's ID, which the edit
	''' save path then passes to ReverseInsertTransaction.
	''' </summary>
	Private mstrEditTransactionID As String = String.Empty
	Private mdtmEditTransactionDate As Date = glbConstants.cndtEmptyDate
	''' <summary>
	''' True between Activated and Deactivate; Grid_Enter restarts cell editing only while this is
	''' set.
	''' </summary>
	Private mblnFormHasFocus As Boolean
	''' <summary>
	''' Form-level dirty flag read by Form_Closing, by btnDone in new-entry mode and by SetButton
	''' for the Done caption; in edit mode btnDone reads mobjEditDirty instead.
	''' </summary>
	Private mblnDirty As Boolean
	Private mblnEditMode As Boolean = False
	''' <summary>
	''' Created only by the edit overload of InitializeForm and Nothing otherwise, which is why
	''' btnEditNotes checks it before use.
	''' </summary>
	Private mobjEditDirty As DirtyHelperNew
	''' <summary>
	''' Set by cflxGrid_ValidateEdit when typed account text does not resolve to an active account,
	''' and cleared by Grid_BeforeRowColChange, which then shows the error and the account picker.
	''' </summary>
	Private mblnGetGridAccount As Boolean
	Private mblnClosed As Boolean

	''' <summary>
	''' New-entry mode: only the shared setup runs, leaving an empty form with the preferred default
	''' date.
	''' </summary>
	Public Function InitializeForm() As Boolean
		InitializeCommon()
		Return True
	End Function

	''' <summary>
	''' Edit mode. The dirty helper is attached before setup and loading so it covers every control,
	''' then cleared after EditLoad, because filling the controls fires their change events. The
	''' audit number box is excluded because the observer refresh rewrites it.
	''' </summary>
	Public Function InitializeForm(ByVal strEditTransactionID As String) As Boolean
		mstrEditTransactionID = strEditTransactionID
		mblnEditMode = True
		mobjEditDirty = New DirtyHelperNew
		mobjEditDirty.CreateEvents(Me)
		mobjEditDirty.RemoveEvent(txtAuditNumber)

		InitializeCommon()

		EnableEdit()

		EditLoad()
		mobjEditDirty.IsDirty = False


		Return True
	End Function

	''' <summary>
	''' Order matters here. ResetForm clears and formats the grid and calls AddHandlers.
	''' RemoveGridHandlers then detaches the grid key, cell and edit handlers again. They stay off
	''' until Grid_Enter reattaches the full set when the grid gets focus while the form is active.
	''' </summary>
	Public Sub InitializeCommon()
		AESetupBase(Me)
		utlForm.SetTabOnEnter(Me)
		FillFrenchCaptions()
		SetDefaultDate()
		ResetForm()
		MaskSet()
		LoadReferenceCombo()
		RemoveGridHandlers()
		AESetupResize()
	End Sub

	Private Sub GeneralJournal_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
		mblnFormHasFocus = False
	End Sub

	''' <summary>
	''' The Static flag is kept per form instance, so the edit tip appears only on the first
	''' activation, and only in edit mode.
	''' </summary>
	Private Sub GeneralJournal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
		Static blnTipShown As Boolean

		mblnFormHasFocus = True
		If Not blnTipShown Then
			blnTipShown = True
			If mblnEditMode Then
				mgrGXTip.Show(utlMsgBase.Tips.TipEditTransaction, "")
			End If
		End If
	End Sub

	Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' --->
		' if controls have been modified and changes not yet saved OR current control is invalid  
		' (CANCEL selected), SET Cancel property of SenderEventArgs to STOP closing event
		' <---

		If mblnDirty Then
			'bring form to front
			Me.BringToFront()

			'get response on whether to save changes
			Dim intUserResponse As DialogResult = utlMsg.ShowSaveConfirmation()
			' Cancel keeps the form open. Yes saves, and keeps the form open if the save fails. No
			' lets it close without saving.
			If intUserResponse = DialogResult.Cancel Then
				e.Cancel = True
			Else
				If intUserResponse = DialogResult.Yes Then
					If Not SaveData() Then
						e.Cancel = True
					End If
				End If
			End If
		End If
	End Sub

	Private Sub Form_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
		' --->
		' last event triggered before form unloads
		' ~~~~~~~IMPORTANT~~~~~~~~
		' do not close forms from these events
		' see Form_Closing for last activity before unload
		' <---

		mblnClosed = True
	End Sub

	''' <summary>
	''' Restricts the date box to the range covered by all fiscal years.
	''' </summary>
	Private Sub MaskSet()
		txtTransactionDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal())
	End Sub
	''' <summary>
	''' Fills the reference combo from the reference history kept under code "G".
	''' </summary>
	Private Sub LoadReferenceCombo()
        cboReference.AESetup(20, mgrGXTransactions.GetReferenceHistoryList("G"))
	End Sub
	''' <summary>
	''' Reloading the history replaces the combo's value, so the current text is saved first and put
	''' back unless the caller asks for a clear.
	''' </summary>
	Private Sub LoadDescriptionCombo(ByVal blnClear As Boolean)
		Dim strDescKeep As String = cboDescription.AEValue
        cboDescription.AESetup(50, mgrGXTransactions.LoadDescriptionHistory("G"), True)
		If blnClear Then
			cboDescription.AEValue = String.Empty
		Else
			cboDescription.AEValue = strDescKeep
		End If
	End Sub
	''' <summary>
	''' The default date comes from the preference stored under "GJ".
	''' </summary>
	Private Sub SetDefaultDate()
		txtTransactionDate.AEValue = mgrGXPreferences.GetDefaultDate("GJ")
	End Sub
	''' <summary>
	''' Handlers are detached first so that clearing the description and rebuilding the grid do not
	''' fire FormTextChanged or the grid validators. The dirty flag is cleared only after the
	''' handlers are reattached, and then the caption is refreshed.
	''' </summary>
	Private Sub ResetForm()
		RemoveHandlers()

		'CLEAR CONTROLS
		cboDescription.AEValue = ""
        cboReference.AEValue = ""
		mstrInternalNotes = String.Empty

		LoadReferenceCombo()
		LoadDescriptionCombo(True)

		' SET GRID
		FormatGrid()
		SetTotals()

		AddHandlers()

		mblnDirty = False

		' SET BUTTON MODE
		SetButton()
		cboReference.Focus()
		AEFormDoResize()
	End Sub

	''' <summary>
	''' Edit mode: an unchanged form closes with Cancel; otherwise it closes with OK only if the
	''' save succeeds. New-entry mode: a clean form closes, and a dirty one is saved and stays open,
	''' because SaveData resets it for the next entry.
	''' </summary>
	Private Sub btnDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDone.Click
		If mblnEditMode Then
			If Not mobjEditDirty.IsDirty Then
				Me.DialogResult = DialogResult.Cancel
				Me.Close()
				Exit Sub
			End If

			If SaveData() Then
				Me.DialogResult = DialogResult.OK
				Me.Close()
			End If
		Else
			If Not mblnDirty Then
				Me.Close()
				Exit Sub
			End If
			SaveData()
		End If
	End Sub

	''' <summary>
	''' A True result from GridNavigation marks the key handled, so the grid does not act on it as
	''' well.
	''' </summary>
	Private Sub Grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
		If GridNavigation(sender, e.KeyValue, e.Shift, True, True, False) Then
			e.Handled = True
		Else
			e.Handled = False
		End If
	End Sub

	''' <summary>
	''' Same navigation for keys pressed while a cell editor is open. The last argument lets Down
	''' defer to dropdown editors and keeps Delete from removing rows in the middle of an edit.
	''' </summary>
	Private Sub Grid_KeyDownEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.KeyEditEventArgs)
		If GridNavigation(sender, e.KeyValue, e.Shift, True, True, True) Then
			e.Handled = True
		Else
			e.Handled = False
		End If
	End Sub

	Private Sub Grid_StartEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs)
		cflxGrid.AllowEditing = True
	End Sub


	''' <summary>
	''' Rebuilds the grid layout and seeds row 1 with defaults. The Account column's ComboList
	''' "|..." gives an editable cell with an ellipsis button; clicking it raises CellButtonClick,
	''' which opens the account picker. In edit mode the current column is left alone because
	''' EditLoad refills the grid afterwards.
	''' </summary>
	Private Sub FormatGrid()

		utlForm.FlxFmtTransactions(cflxGrid, menmCols.ColCount)
		utlForm.FlxFmtCol(cflxGrid, menmCols.RowID, "", 0, False, TextAlignEnum.RightCenter)
		utlForm.FlxFmtColEditable(cflxGrid, menmCols.Account, utlMsg.GetString(1592310203, "", "", ""), 200, True, TextAlignEnum.LeftCenter)
		utlForm.FlxFmtColEditable(cflxGrid, menmCols.Description, utlMsg.GetString(-1820533808, "", "", ""), 200, True, TextAlignEnum.LeftCenter)
		utlForm.FlxFmtColQuantityEditableGJ(cflxGrid, menmCols.Quantity, utlMsg.GetString(-1532311287, "", "", ""), 100, True, 3)
		utlForm.FlxFmtColCurrencyEditable(cflxGrid, menmCols.Debit, utlMsg.GetString(-1803266152, "", "", ""), 100, True)
		utlForm.FlxFmtColCurrencyEditable(cflxGrid, menmCols.Credit, utlMsg.GetString(-1430264121, "", "", ""), 100, True)
		utlForm.FlxFmtCol(cflxGrid, menmCols.Blank, "", 0, False, TextAlignEnum.CenterBottom)
		utlForm.FlxFmtColButton(cflxGrid, menmCols.Add, 20)
		utlForm.FlxFmtColButton(cflxGrid, menmCols.Delete, 20)
		cflxGrid.Cols(menmCols.Account).ComboList = "|..."

		If mblnEditMode = False Then
			' SET GRID CURRENT CELL AT THE OFFSET COLUMN
			cflxGrid.Col = menmCols.Account
		End If

		GridDefaultRow(1)

		' NEED TO SET THIS OFF AFTER FORMATTING GRID
		cflxGrid.ExtendLastCol = False

		cflxGrid.RowSel = 1

		cflxGrid.StartEditing()
		SetGridAddButton()
	End Sub

	''' <summary>
	''' Writes an empty account, the header description as the row's default, zero quantity and
	''' amounts, a disabled Add image and an active Delete image.
	''' </summary>
	Private Sub GridDefaultRow(ByVal iRow As Integer)
		cflxGrid.Item(iRow, menmCols.Account) = String.Empty
		cflxGrid.Item(iRow, menmCols.Description) = cboDescription.AEValue
		cflxGrid.Item(iRow, menmCols.Quantity) = 0
		cflxGrid.Item(iRow, menmCols.Debit) = 0.0
		cflxGrid.Item(iRow, menmCols.Credit) = 0.0
		cflxGrid.Item(iRow, menmCols.Add) = utlForm.menmButtonImages.intGridGreenPlusDisabled
		cflxGrid.Item(iRow, menmCols.Delete) = utlForm.menmButtonImages.intGridRedCross
	End Sub
	''' <summary>
	''' Only the last data row can have an enabled Add image, and only once its account is neither
	''' empty nor "0"; every earlier row is disabled. Example: with three data rows (Rows.Count 4),
	''' rows 1 and 2 are disabled, and row 3 is enabled if its account cell holds text.
	''' </summary>
	Private Sub SetGridAddButton()
		Dim intMaxRows As Integer
		Dim intRow As Integer

		intMaxRows = cflxGrid.Rows.Count - 1
		For intRow = 1 To intMaxRows
			If intRow = cflxGrid.Rows.Count - 1 Then
				If (CStr(cflxGrid.Item(intRow, menmCols.Account)) = "") Or (CStr(cflxGrid.Item(intRow, menmCols.Account)) = "0") Then
					cflxGrid.Item(intRow, menmCols.Add) = utlForm.menmButtonImages.intGridGreenPlusDisabled
				Else
					cflxGrid.Item(intRow, menmCols.Add) = utlForm.menmButtonImages.intGridGreenPlus
				End If
			Else
				cflxGrid.Item(intRow, menmCols.Add) = utlForm.menmButtonImages.intGridGreenPlusDisabled
			End If
		Next
	End Sub
	''' <summary>
	''' An active button switches to its hover image when the pointer enters it; disabled Add images
	''' stay unchanged. Row 0 is the header and is ignored.
	''' </summary>
	Private Sub cflxGrid_MouseEnterCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxGrid.MouseEnterCell
		If e.Row > 0 Then
			Select Case e.Col
				Case menmCols.Delete
					If CInt(cflxGrid.Item(e.Row, menmCols.Delete)) = utlForm.menmButtonImages.intGridRedCross Then
						cflxGrid.Item(e.Row, menmCols.Delete) = utlForm.menmButtonImages.intGridRedCrossHover
					End If
				Case menmCols.Add
					If CInt(cflxGrid.Item(e.Row, menmCols.Add)) = utlForm.menmButtonImages.intGridGreenPlus Then
						cflxGrid.Item(e.Row, menmCols.Add) = utlForm.menmButtonImages.intGridGreenPlusHover
					End If
			End Select
		End If
	End Sub
	''' <summary>
	''' Hover and click images return to the normal image when the pointer leaves the cell.
	''' </summary>
	Private Sub cflxGrid_MouseLeaveCell(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxGrid.MouseLeaveCell
		If e.Row > 0 Then
			Select Case e.Col
				Case menmCols.Delete
					If CInt(cflxGrid.Item(e.Row, menmCols.Delete)) = utlForm.menmButtonImages.intGridRedCrossHover Or CInt(cflxGrid.Item(e.Row, menmCols.Delete)) = utlForm.menmButtonImages.intGridRedCrossClick Then
						cflxGrid.Item(e.Row, menmCols.Delete) = utlForm.menmButtonImages.intGridRedCross
					End If
				Case menmCols.Add
					If CInt(cflxGrid.Item(e.Row, menmCols.Add)) = utlForm.menmButtonImages.intGridGreenPlusHover Or CInt(cflxGrid.Item(e.Row, menmCols.Add)) = utlForm.menmButtonImages.intGridGreenPlusClick Then
						cflxGrid.Item(e.Row, menmCols.Add) = utlForm.menmButtonImages.intGridGreenPlus
					End If
			End Select
		End If
	End Sub

	''' <summary>
	''' Acts on the grid's current cell. Add is skipped while the row's Delete cell shows the
	''' processing image.
	''' </summary>
	Private Sub cflxGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cflxGrid.MouseDown
		If cflxGrid.Row > 0 Then
			Select Case cflxGrid.Col
				Case menmCols.Delete
					GridRemoveRow(cflxGrid)
				Case menmCols.Add
					If CInt(cflxGrid.Item(cflxGrid.Row, menmCols.Delete)) <> utlForm.menmButtonImages.intProcessing Then
						GridAddNewRow(cflxGrid)
					End If
			End Select
		End If
	End Sub

	''' <summary>
	''' A click image goes back to hover on release, since the pointer is still over the cell.
	''' </summary>
	Private Sub cflxGrid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cflxGrid.MouseUp
		If cflxGrid.Row > 0 Then
			Select Case cflxGrid.Col
				Case menmCols.Delete
					If CInt(cflxGrid.Item(cflxGrid.Row, menmCols.Delete)) = utlForm.menmButtonImages.intGridRedCrossClick Then
						cflxGrid.Item(cflxGrid.Row, menmCols.Delete) = utlForm.menmButtonImages.intGridRedCrossHover
					End If
				Case menmCols.Add
					If CInt(cflxGrid.Item(cflxGrid.Row, menmCols.Add)) = utlForm.menmButtonImages.intGridGreenPlusClick Then
						cflxGrid.Item(cflxGrid.Row, menmCols.Add) = utlForm.menmButtonImages.intGridGreenPlusHover
					End If
			End Select
		End If
	End Sub

	''' <summary>
	''' Shared key handler; True means the key was consumed. Left and Right pass through to the
	''' grid. Space in the account column either opens the picker or is swallowed. Enter and Tab
	''' advance one column, and wrap or add a row at the end. Shift+Tab moves back. Down adds a row
	''' at the bottom. Up removes an all-empty row. Delete removes the row outside editing. F4 opens
	''' the picker.
	''' </summary>
	Private Function GridNavigation(ByVal sender As Object, ByVal e As Integer, ByVal blnShift As Boolean, ByVal bAllowAddRow As Boolean, ByVal bAllowDeleteRow As Boolean, ByVal bEdit As Boolean) As Boolean
		Dim bRemoveRow As Boolean
		Dim i As Integer
		Dim bRetVal As Boolean
		Dim objSender As C1.Win.C1FlexGrid.C1FlexGrid

		objSender = CType(sender, C1FlexGrid)

		If e = Keys.Left Or e = Keys.Right Then
			bRetVal = False

		ElseIf e = Keys.Space Then

			If objSender.Col = menmCols.Account Then
				' If account text has already been typed, the space is swallowed so it is not
				' added to the account; if not, it opens the picker.
				If (Not objSender.Editor Is Nothing) AndAlso objSender.Editor.Text.Trim <> String.Empty Then
					bRetVal = True
				Else
					HandleCellButtonClick()
				End If
			ElseIf objSender.Editor Is Nothing And objSender.Col < menmCols.Blank Then
				objSender.StartEditing()
				objSender.Editor.Text = CStr(objSender.Item(objSender.Row, objSender.Col))
				bRetVal = True
			End If
		ElseIf e = Keys.Enter Or e = Keys.Tab And Not blnShift Then
			'--------------------
			'-- Normal Key Down
			'--------------------

			If objSender.Col < objSender.Cols.Count - 1 Then
				' And binds tighter than Or, so Enter is handled here with or without Shift, but
				' Tab only without it. If setting Col leaves it unchanged, the move was refused
				' (for example, Grid_BeforeRowColChange cancels on a bad amount), so the key is
				' consumed and nothing more happens.
				Dim intLastCol As Integer = objSender.Col
				objSender.Col = objSender.Col + 1
				If intLastCol = objSender.Col Then
					'set  to true if a row is added later so that enter wont be processed in the derived sub below
					bRetVal = True
					Return bRetVal
				End If
			End If

			' add a new row if necessary

			If objSender.Col = menmCols.ColCount - 3 Then
				' ColCount - 3 is 6, the Blank column, so moving past Credit ends the row. The
				' next existing row's Account cell is taken, or a new row is added at the bottom.
				' If debits and credits already balance after the add, focus moves to Done.
				If objSender.Row < objSender.Rows.Count - 1 Then
					' new row exists above
					objSender.Col = 1
					objSender.Row += 1
					If objSender.Editor Is Nothing Then objSender.StartEditing()
					bRetVal = True
					Return bRetVal
				Else
					' add new row
					GridAddNewRow(objSender)
					If CDec(lblDebitTotal.Text) = CDec(lblCreditTotal.Text) Then
						btnDone.Focus()
						bRetVal = True
						Return bRetVal
					End If
				End If
			End If

			' Any other column before Blank that the cursor lands on gets its editor opened.
			If objSender.Editor Is Nothing And objSender.Col < menmCols.Blank Then
				objSender.StartEditing()
			End If
			bRetVal = True

			'----------------------------------
			'-- Shift + Tab key  = BACK
			'----------------------------------
		ElseIf e = Keys.Tab And blnShift Then
			With objSender

				' From a data column after Account, Shift+Tab steps back one column. From Account
				' it goes to the previous row's Credit cell, and from row 1 it leaves the grid for
				' the description combo.
				If .Col > 1 And .Col < menmCols.Blank Then
					Dim intLastCol As Integer = .Col
					.Col -= 1
					If intLastCol = .Col Then
						bRetVal = True
					Else
						.StartEditing()
						bRetVal = True
					End If
				ElseIf .Col = 1 Then
					If .Row > 1 Then
						Dim intLastRow As Integer = .Row
						.Row -= 1
						If intLastRow = .Row Then
							bRetVal = True
						Else
							.Col = menmCols.Credit
							.StartEditing()
							bRetVal = True
						End If
					Else
						cboDescription.Focus()
						bRetVal = True
					End If
				End If

			End With

		ElseIf e = Keys.Down Then
			'--------------------
			' DOWN ARROW key
			'--------------------
			If bEdit And CType(objSender.Cols.Item(objSender.Col), C1.Win.C1FlexGrid.Column).DataMap IsNot Nothing Then
				Return False
			End If

			' When Down is pressed while editing a column with a DataMap, it has already been
			' returned unhandled above so the dropdown can use it. With only the header row
			' (Rows.Count 1), a blank item is added. On the last data row, GridAddNewRow applies
			' its required-field checks. The result stays False, so the grid still moves down.
			If objSender.Rows.Count = 1 Then
				If bAllowAddRow Then objSender.AddItem("")
			Else
				If objSender.Rows.Count - 1 = objSender.Row Then
					If bAllowAddRow Then
						GridAddNewRow(objSender)

					End If
				End If
			End If

			'-----------------
			'-- UP Arrow key
			'-----------------
		ElseIf e = Keys.Up Then

			' Up does nothing when only the header row exists. Otherwise, if every cell of the
			' current row is empty, including the hidden RowID column, the row is removed without
			' confirmation, and the key still passes to the grid.
			If objSender.Rows.Count = 1 Then
				bRetVal = True
			ElseIf objSender.Rows.Count > 1 Then
				If bAllowDeleteRow Then
					bRemoveRow = True
					For i = 0 To objSender.Cols.Count - 1
						If CStr(objSender.Item(objSender.Row, i)) <> "" Then
							bRemoveRow = False
							Exit For
						End If
					Next
					If bRemoveRow Then
						objSender.RemoveItem()
					End If
				End If
			End If

		ElseIf e = Keys.Delete Then
			'---------------------------------
			'-- Delete Key
			'---------------------------------
			If bAllowDeleteRow And Not bEdit Then
				' Rows are removed only outside cell editing, and GridRemoveRow asks for
				' confirmation first.
				GridRemoveRow(objSender)
			End If
		ElseIf e = Keys.F4 Then
			' F4 in the account column opens the picker and then reopens the editor.
			If objSender.Col = menmCols.Account Then
				GridDisplayAccountSelect()
				objSender.StartEditing()
			End If
		Else
			bRetVal = False
		End If

		Return bRetVal
	End Function


	''' <summary>
	''' Adds a row only when the cursor is on the last data row; from any earlier row it just moves
	''' to the next row's Account cell. Handlers stay detached throughout so the new row's default
	''' values do not trigger validation.
	''' </summary>
	Private Sub GridAddNewRow(ByVal sender As Object)
		' ---> 
		' Adds new row to end of grid
		' <---
		Dim i As Integer
		Dim blnAdd As Boolean = True
		Dim objSender As C1.Win.C1FlexGrid.C1FlexGrid

		objSender = CType(sender, C1FlexGrid)
		RemoveHandlers()

		If objSender.Rows.Count - 1 = objSender.Row Then
			' check if any blank required fields - then bring cursor to field

			For i = 1 To objSender.Cols.Count - 1
				' The loop tests only columns below 6 that are not Quantity, Debit or Credit, so
				' only Account (1) and Description (2) are required. An empty or "0" value blocks
				' the add, and only a missing description shows a message.
				If (CStr(objSender.Item(objSender.Row, i)) = "" Or CStr(objSender.Item(objSender.Row, i)) = "0") AndAlso i <> menmCols.Credit And i <> menmCols.Debit And i <> menmCols.Quantity And i < menmCols.ColCount - 3 Then
					If i = menmCols.Description Then
						utlMsg.ShowMessage(-56684423, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
					End If
					blnAdd = False
					Exit For
				Else
					Continue For
				End If
			Next i

			If blnAdd Then
				' Totals are recomputed before the row is added so the balance test below reflects
				' the existing rows. The new row is seeded with defaults, and the Add images move
				' to it.
				SetTotals()
				objSender.AddItem("")
				objSender.Row += 1
				GridDefaultRow(objSender.Row)
				' SET CURRENT CELL
				objSender.Col = menmCols.Account
				objSender.StartEditing()
				SetGridAddButton()
				If CDec(lblDebitTotal.Text) = CDec(lblCreditTotal.Text) Then
					btnDone.Focus()
				End If
			End If
		ElseIf objSender.Rows.Count - 1 > objSender.Row Then
			' new row exists above
			objSender.Row += 1
			objSender.Col = menmCols.Account
			objSender.StartEditing()
		End If

		AddHandlers()
	End Sub

	''' <summary>
	''' Rows.Count &gt; 1 means at least one data row exists. After a confirmed delete, if no data
	''' row remains, a default row is added so there is always one to edit. The Add images and
	''' totals are then recomputed for the rows that remain.
	''' </summary>
	Private Sub GridRemoveRow(ByVal sender As Object)
		' ---> 
		' Delete row from grid
		' <---
		Dim objSender As C1.Win.C1FlexGrid.C1FlexGrid

		objSender = CType(sender, C1FlexGrid)

		If objSender.Rows.Count > 1 Then
			If utlMsg.ShowConfirmation(1448661006, "", "", "") = DialogResult.Yes Then
				RemoveHandlers()
				objSender.RemoveItem(objSender.Row)
				If objSender.Rows.Count < 2 Then
					objSender.AddItem("")
					objSender.Row = objSender.Rows.Count - 1
					GridDefaultRow(objSender.Row)
				End If
				objSender.Col = menmCols.Account
				objSender.StartEditing()
				AddHandlers()
				SetGridAddButton()
				SetTotals()
			End If
		End If

	End Sub

	''' <summary>
	''' Each AddHandler here adds another subscription even if one already exists, so every call
	''' must be balanced by RemoveHandlers. This is why callers bracket their changes to the grid
	''' between RemoveHandlers and AddHandlers.
	''' </summary>
	Private Sub AddHandlers()
		AddHandler cflxGrid.Enter, New EventHandler(AddressOf Grid_Enter)
		AddHandler cflxGrid.KeyDown, AddressOf Grid_KeyDown
		AddHandler cflxGrid.KeyDownEdit, AddressOf Grid_KeyDownEdit
		AddHandler cflxGrid.CellButtonClick, AddressOf Grid_CellButtonClick
		AddHandler cflxGrid.CellChanged, AddressOf Grid_CellChanged

		AddHandler cboDescription.TextChanged, AddressOf FormTextChanged
		AddHandler cboDescription.AEModified, AddressOf FormTextChanged

		AddHandler cflxGrid.StartEdit, AddressOf Grid_StartEdit
		AddHandler cflxGrid.BeforeRowColChange, AddressOf Grid_BeforeRowColChange
		AddHandler cboDescription.Leave, AddressOf cboDescription_Leave

		AddHandler cflxGrid.Leave, AddressOf cflxGrid_Leave
	End Sub

	''' <summary>
	''' Mirror of AddHandlers. RemoveHandler removes one subscription per call, and the Enter
	''' delegate is matched by its target and method.
	''' </summary>
	Private Sub RemoveHandlers()
		RemoveHandler cflxGrid.Enter, New EventHandler(AddressOf Grid_Enter)
		RemoveHandler cflxGrid.KeyDown, AddressOf Grid_KeyDown
		RemoveHandler cflxGrid.KeyDownEdit, AddressOf Grid_KeyDownEdit
		RemoveHandler cflxGrid.CellButtonClick, AddressOf Grid_CellButtonClick

		RemoveHandler cflxGrid.CellChanged, AddressOf Grid_CellChanged

		RemoveHandler cboDescription.TextChanged, AddressOf FormTextChanged
		RemoveHandler cboDescription.AEModified, AddressOf FormTextChanged

		RemoveHandler cflxGrid.StartEdit, AddressOf Grid_StartEdit
		RemoveHandler cflxGrid.BeforeRowColChange, AddressOf Grid_BeforeRowColChange
		RemoveHandler cboDescription.Leave, AddressOf cboDescription_Leave
		RemoveHandler cflxGrid.Leave, AddressOf cflxGrid_Leave
	End Sub

	''' <summary>
	''' Detaches only the grid's key, cell-change, button, edit-start and row/column-change
	''' handlers. Enter, Leave and the description handlers stay attached, so Grid_Enter can later
	''' restore the full set.
	''' </summary>
	Private Sub RemoveGridHandlers()
		RemoveHandler cflxGrid.KeyDown, AddressOf Grid_KeyDown
		RemoveHandler cflxGrid.KeyDownEdit, AddressOf Grid_KeyDownEdit
		RemoveHandler cflxGrid.CellButtonClick, AddressOf Grid_CellButtonClick
		RemoveHandler cflxGrid.CellChanged, AddressOf Grid_CellChanged
		RemoveHandler cflxGrid.StartEdit, AddressOf Grid_StartEdit
		RemoveHandler cflxGrid.BeforeRowColChange, AddressOf Grid_BeforeRowColChange

	End Sub

	Private Sub Grid_CellButtonClick(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs)
		HandleCellButtonClick()
	End Sub
	' handler for clicking on cellbutton control to display account selection dialog
	Private Sub HandleCellButtonClick()
		' The picker is shown with handlers detached, so writing the chosen account does not fire
		' the CellChanged account check.
		RemoveHandlers()
		GridDisplayAccountSelect()
		AddHandlers()
	End Sub
	' get account # from account selection dialog box
	Private Function GridDisplayAccountSelect() As Boolean
		' The picker lists accounts filtered by PostableNotCurrent. On OK, the chosen account
		' string goes into the open editor if there is one, or straight into the current cell
		' otherwise, and the form is marked dirty. Returns False when the picker is cancelled.
		Dim frmAccount As New frmGXAccountSelect
		Cursor.Current = Cursors.WaitCursor

		frmAccount.ShowDialog(mgrGXStatic.genmPostable.PostableNotCurrent)

		If frmAccount.DialogResult = DialogResult.OK Then
			'set textbox to account selected 
			If cflxGrid.Editor Is Nothing Then
				cflxGrid.Item(cflxGrid.Row, menmCols.Account) = frmAccount.Account.AccountString
			Else
				cflxGrid.Editor.Text = frmAccount.Account.AccountString
			End If

			mblnDirty = True
			SetButton()
			Return True
		Else
			Return False
		End If
	End Function
	''' <summary>
	''' Sums only rows that have an account. While the Credit editor is open, its text replaces that
	''' row's stored credit, so the total follows what is being typed; debits always come from the
	''' stored cells. Example: debits 100 and 0 with credits 0 and 100 give "100.00" on both labels.
	''' A zero total prints ".00", and a negative one appears in parentheses.
	''' </summary>
	Private Sub SetTotals()
		Dim intRow As Integer
		Dim curDebitTotal As Decimal
		Dim curCreditTotal As Decimal

		Dim intCurrentRowOfEditor As Integer = 0

		If cflxGrid.Col = menmCols.Credit And (Not cflxGrid.Editor Is Nothing) Then
			intCurrentRowOfEditor = cflxGrid.Row
			curCreditTotal = Decimal.Parse(cflxGrid.Editor.Text)
		End If

		For intRow = 1 To cflxGrid.Rows.Count - 1
			If CStr(cflxGrid.Item(intRow, menmCols.Account)) <> String.Empty Then

				curDebitTotal = curDebitTotal + CDec(cflxGrid.Item(intRow, menmCols.Debit))
				If intCurrentRowOfEditor <> intRow Then
					curCreditTotal = curCreditTotal + CDec(cflxGrid.Item(intRow, menmCols.Credit))
				End If
			End If
		Next

		lblDebitTotal.Text = curDebitTotal.ToString("##,###,###.00;(##,###,###.00)")
		lblCreditTotal.Text = curCreditTotal.ToString("##,###,###.00;(##,###,###.00)")
	End Sub
	''' <summary>
	''' Any description change marks the form dirty and updates the Done caption.
	''' </summary>
	Private Sub FormTextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
		mblnDirty = True
		SetButton()
	End Sub
	''' <summary>
	''' The Done caption switches between two message strings depending on the dirty flag.
	''' </summary>
	Private Sub SetButton()
		If mblnDirty Then
			btnDone.Text = utlMsg.GetString(1376984228, "", "", "")
		Else
			btnDone.Text = utlMsg.GetString(-1173633483, "", "", "")
		End If
	End Sub

	Private Sub Grid_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
		' --->
		' if grid gets focus after account is pressed DONE, current account cell is non-editable
		' so use this event to restart the grid and get select rows in grid
		' <---
		If mblnFormHasFocus Then
			RemoveHandlers()
			cflxGrid.Col = 1
			If cflxGrid.Editor Is Nothing Then
				cflxGrid.StartEditing()
			Else
				' re-start editing
				cflxGrid.FinishEditing()
				cflxGrid.StartEditing()
			End If
			AddHandlers()
		End If
	End Sub

    ''' <summary>
    ''' Dispatches on the sender's control name; only btnEdit is wired to this handler, through
    ''' Handles.
    ''' </summary>
    Private Sub btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
        Dim strButtonName As String

        Cursor.Current = Cursors.WaitCursor

        strButtonName = DirectCast(sender, Control).Name

        Select Case strButtonName
            Case "btnEdit"
                Edit()
        End Select
    End Sub

    ''' <summary>
    ''' Relies on the form's MDI parent being frmMainMenu, which launches the transaction edit;
    ''' focus then returns to the grid.
    ''' </summary>
    Private Sub Edit()
        CType(Me.MdiParent, frmMainMenu).LaunchTransactionEdit()
        Me.cflxGrid.Focus()

    End Sub

    Private Sub Grid_BeforeRowColChange(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RangeEventArgs)
        Dim intAcctNum As Integer
        Dim objSender As C1.Win.C1FlexGrid.C1FlexGrid
        Dim objAccount As clsGXAccounts
        ' ---> 
        ' restrict number input and get account number code
        ' MUST be called AFTER cell changed
        ' <---

        objSender = CType(sender, C1FlexGrid)

        ' Runs for the cell being left. An account flagged by ValidateEdit shows the error and the
        ' picker. Otherwise the text is resolved to a number. An active account that passes
        ' IsPostableExcludeCurrent replaces the cell text with its account string and marks the
        ' form dirty, with an extra message for type "C". A non-postable, missing or inactive
        ' account shows an error and the picker. Text that resolves to 0 is cleared.
        If objSender.Col = menmCols.Account Then

            If mblnGetGridAccount Then
                mblnGetGridAccount = False
                utlMsg.ShowErrorMessage(-1563630379, "", "")
                GridDisplayAccountSelect()
                Exit Sub
            End If
            ' get account number
            intAcctNum = 0
            If objSender.Cols.Count > 1 Then
                intAcctNum = mgrGXAccounts.GetAccountNumberFromText(CStr(objSender.Item(objSender.Row, menmCols.Account)), "")
            End If

            If intAcctNum <> 0 Then
                objAccount = mgrGXAccounts.GetAccountByAccountNumber(intAcctNum)
                If Not objAccount Is Nothing Then
                    If objAccount.IsActive Then
                        If objAccount.IsPostableExcludeCurrent = False Then
                            utlMsg.ShowErrorMessage(-693340518, "", "")
                            GridDisplayAccountSelect()
                            Exit Sub
                        Else
                            If objAccount.TypeCode = "C" Then
                                utlMsg.ShowMessage(990480900, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
                            End If
                            objSender.Item(objSender.Row, menmCols.Account) = objAccount.AccountString
                            mblnDirty = True
                            SetButton()
                            Exit Sub
                        End If
                    End If
                End If
                utlMsg.ShowErrorMessage(-1563630379, "", "")
                GridDisplayAccountSelect()
                Exit Sub
            ElseIf objSender.Cols.Count > 1 Then
                objSender.Item(objSender.Row, menmCols.Account) = ""
                Exit Sub
            End If
        ElseIf objSender.Col = menmCols.Debit Or objSender.Col = menmCols.Credit Then
            ' For Debit and Credit, the value is checked against the row's other amount column,
            ' reading the editor if it is open and the stored cell otherwise. On failure the value
            ' becomes zero, and e.Cancel keeps the cursor in place. Example: with a credit of 50
            ' on the row, typing a debit of 20 shows an error, resets the debit to zero and stays
            ' on Debit.
            If objSender.Editor Is Nothing Then
                If Not GridValidateDebitCreditColumns(CStr(objSender.Item(objSender.Row, objSender.Col))) Then
                    objSender.Item(objSender.Row, objSender.Col) = Format(0, "##,###,###.00;(##,###,###.00)")
                    e.Cancel = True
                End If
            ElseIf Not GridValidateDebitCreditColumns(objSender.Editor.Text) Then
                objSender.Editor.Text = Format(0, "##,###,###.00;(##,###,###.00)")
                e.Cancel = True
            End If
        End If

    End Sub

	''' <summary>
	''' Recomputes the totals on every change, then runs the hit test on the account text. Non-blank
	''' text that fails shows an error and the picker, with handlers detached.
	''' </summary>
	Private Sub Grid_CellChanged(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs)
		Dim strText As String
		Dim objSender As C1.Win.C1FlexGrid.C1FlexGrid

		objSender = CType(sender, C1.Win.C1FlexGrid.C1FlexGrid)
		SetTotals()

		If objSender.Col = menmCols.Account Then
			If Not objSender.Item(objSender.Row, menmCols.Account) Is Nothing Then
				strText = CStr(objSender.Item(objSender.Row, menmCols.Account))
				If Not mgrGXAccounts.IsAccountNumberTextHitTest(strText) And CStr(objSender.Item(objSender.Row, menmCols.Account)).Trim <> String.Empty Then
					' invalid account number
					RemoveHandlers()
					utlMsg.ShowErrorMessage(-1563630379, "", "")
					GridDisplayAccountSelect()
					AddHandlers()
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' Wired through Handles, so it runs on every cell change even while the AddHandlers set is
	''' detached, keeping the Add images in step with the account text.
	''' </summary>
	Private Sub Grid_CellChanged_AddButton(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxGrid.CellChanged
		SetGridAddButton()
	End Sub

	''' <summary>
	''' With exactly one data row (Rows.Count 2), leaving the description combo copies a non-empty
	''' header description into that row.
	''' </summary>
	Private Sub cboDescription_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
		If cflxGrid.Rows.Count = 2 And cboDescription.AEValue <> String.Empty Then
			RemoveHandlers()
			cflxGrid.Item(1, menmCols.Description) = cboDescription.AEValue
			AddHandlers()
		End If

	End Sub


	''' <summary>
	''' Editor length limits: 50 for descriptions; 15 for quantities, which fits "-99,999,999.999";
	''' and 13 for amounts, which fits "99,999,999.99".
	''' </summary>
	Private Sub cflxGrid_SetupEditor(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.RowColEventArgs) Handles cflxGrid.SetupEditor
		Dim ctlEditor As System.Windows.Forms.Control

		ctlEditor = cflxGrid.Editor

		Select Case e.Col
			Case menmCols.Description
				DirectCast(ctlEditor, TextBox).MaxLength = 50
			Case menmCols.Quantity
				DirectCast(ctlEditor, TextBox).MaxLength = 15
			Case menmCols.Debit, menmCols.Credit
				DirectCast(ctlEditor, TextBox).MaxLength = 13
		End Select
	End Sub
	''' <summary>
	''' Cancelling keeps the editor open. Account text is always accepted. Text that does not
	''' resolve to an active account is cleared, and mblnGetGridAccount is set so
	''' Grid_BeforeRowColChange prompts for an account; valid text is replaced with the account
	''' string. A quantity must parse within ±99999999.999, and amounts within 0 to 99999999.99, so
	''' negative debits and credits are refused.
	''' </summary>
	Private Sub cflxGrid_ValidateEdit(ByVal sender As Object, ByVal e As C1.Win.C1FlexGrid.ValidateEditEventArgs) Handles cflxGrid.ValidateEdit
		Dim intAccountNumber As Integer
		Dim objAccount As clsGXAccounts
		Dim blnValid As Boolean = True

		Select Case cflxGrid.Col
			Case menmCols.Account
				If cflxGrid.Editor.Text <> String.Empty Then
					intAccountNumber = mgrGXAccounts.GetAccountNumberFromText(cflxGrid.Editor.Text, "")
					If intAccountNumber = 0 Then
						cflxGrid.Editor.Text = String.Empty
						mblnGetGridAccount = True
					Else
						objAccount = prvGXAccounts.GetByAccountNumber(intAccountNumber)
						If objAccount Is Nothing OrElse objAccount.IsActive = False Then
							cflxGrid.Editor.Text = String.Empty
							mblnGetGridAccount = True
						Else
							cflxGrid.Editor.Text = objAccount.AccountString
						End If
					End If
				End If

				blnValid = True
			Case menmCols.Quantity
				' validate Quantity text box (only chk for amt's)
				blnValid = utlForm.ValidateDecimalText(cflxGrid.Editor.Text, -99999999.999D, 99999999.999D)
			Case menmCols.Debit
				blnValid = utlForm.ValidateDecimalText(cflxGrid.Editor.Text, 0D, 99999999.99D)
			Case menmCols.Credit
				blnValid = utlForm.ValidateDecimalText(cflxGrid.Editor.Text, 0D, 99999999.99D)
		End Select

		e.Cancel = Not blnValid
	End Sub
	''' <summary>
	''' Zero always passes. A nonzero debit is refused while the row's credit is nonzero, and a
	''' nonzero credit while its debit is nonzero; the grid's current column decides which side is
	''' tested.
	''' </summary>
	Private Function GridValidateDebitCreditColumns(ByVal sValue As String) As Boolean
		' --> set 1 debit or credit to have value for a row, if debit has value, credit is set to 0 and vice versa
		If Decimal.Parse(sValue) = 0 Then
			Return True
		Else
			If cflxGrid.Col = menmCols.Debit Then
				If Val(cflxGrid.Item(cflxGrid.Row, menmCols.Credit)) <> 0 Then
					utlMsg.ShowErrorMessage(237813101, "", "")
					Return False
				End If
			ElseIf cflxGrid.Col = menmCols.Credit Then
				If Val(cflxGrid.Item(cflxGrid.Row, menmCols.Debit)) <> 0 Then
					utlMsg.ShowErrorMessage(1304419968, "", "")
					Return False
				End If
			End If
			Return True
		End If
	End Function

	''' <summary>
	''' Moving to column 0, the RowID column given width 0 in FormatGrid, leaves no editable cell
	''' current. Finishing the edit commits any typed value before focus moves on.
	''' </summary>
	Private Sub cflxGrid_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
		If cflxGrid.Rows.Count > 1 Then
			cflxGrid.Col = 0
		End If
		If Not cflxGrid.Editor Is Nothing Then
			cflxGrid.FinishEditing()
		End If

	End Sub

    ''' <summary>
    ''' The next audit number is shown only when the preference is on. In that case the form
    ''' subscribes to the observer's Refresh event, so the number is rewritten each time Refresh is
    ''' raised, and shows it once straight away.
    ''' </summary>
    Private Sub AuditNumber_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not mgrGXPreferences.Settings().ShowNextTransactionNumber Then
            txtAuditNumber.Visible = False
            Exit Sub
        End If

        AddHandler mgrGXObserver.GetObserver().Refresh, New clsObserver.RefreshEventHandler(AddressOf AuditNumberRefresh)
        AuditNumberRefresh(Nothing, Nothing)

    End Sub

    Public Sub AuditNumberRefresh(ByVal [Sender] As Object, ByVal Args As ObserverEventArgs)
        txtAuditNumber.Text = "#" & mgrGXTransactions.GetNextAuditNumber()
    End Sub

    ''' <summary>
    ''' Unsubscribes only when the box is visible, which is the only case in which Load subscribed,
    ''' and only if closing has not been cancelled by this point.
    ''' </summary>
    Private Sub AuditNumber_Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If txtAuditNumber.Visible AndAlso Not e.Cancel Then RemoveHandler mgrGXObserver.GetObserver().Refresh, New clsObserver.RefreshEventHandler(AddressOf AuditNumberRefresh)
    End Sub

	''' <summary>
	''' Tooltips and the transaction number label come from the message store in every language.
	''' When the language is not English, fixed French texts replace the title, the two labels and
	''' the Done caption.
	''' </summary>
	Private Sub FillFrenchCaptions()

        stpTips.SetToolTip(Me.btnEdit, utlMsg.GetString(-61872848, "", "", ""))
        stpTips.SetToolTip(Me.btnEditNotes, utlMsg.GetString(1269785179, "", "", ""))

		lblTransNo.Text = utlMsg.GetString(-594288927, "", "", "")

		If prxLanguage.IsEnglish() = False Then
			Me.Text = "Journal général"
			Me.Label1.Text = "Date :"
			Me.Label2.Text = "Description :"
			Me.btnDone.Text = "&Fermer"
		End If
	End Sub

	''' <summary>
	''' In edit mode the button that launches a transaction edit is hidden.
	''' </summary>
	Private Sub EnableEdit()
		btnEdit.Visible = False
	End Sub

	''' <summary>
	''' Loads the transaction by ID and fills the header and the grid, with one grid row per detail
	''' plus the header row. A quantity is shown positive when the detail's column matches the
	''' account's default column, and negated otherwise: quantity 5 on a "C" detail for an account
	''' whose default is "D" shows as -5. The amount goes to Debit for column "D" and to Credit
	''' otherwise.
	''' </summary>
	Private Sub EditLoad()
		Dim objTransactionManager As mgrGXTransactionPack
		Dim objDetail As clsGXTransactionDetails
		Dim objAccount As clsGXAccounts
		Dim intRow As Integer

		objTransactionManager = New mgrGXTransactionPack
        objTransactionManager.LoadTransactionRaw(mstrEditTransactionID)
		' keep audit number (necessary when saving as an edit as we create a new transaction)
		Me.Text = Me.Text & utlMsg.GetString(-1532670119, objTransactionManager.Transaction.AuditNumber.ToString, "", "")

		mstrEditTransactionID = objTransactionManager.Transaction.TransactionID
		mdtmEditTransactionDate = objTransactionManager.Transaction.TransactionDate

		mstrInternalNotes = objTransactionManager.Transaction.InternalNotes
		cboReference.AEValue = objTransactionManager.Transaction.Reference
		txtTransactionDate.AEValue = objTransactionManager.Transaction.TransactionDate

		cboDescription.AEValue = objTransactionManager.Transaction.Description

		' set grid values
		intRow = 1
		cflxGrid.Rows.Count = objTransactionManager.TransactionDetails.Count + 1

		For Each objDetail In objTransactionManager.TransactionDetails
			GridDefaultRow(intRow)
			objAccount = objDetail.GetAccount()
			cflxGrid.Item(intRow, menmCols.Account) = objAccount.AccountString
			cflxGrid.Item(intRow, menmCols.Description) = objDetail.Description
			' If column is same as natural column of account, show as a positive quantity

			If objAccount.DefaultColumn = objDetail.Column Then
				cflxGrid.Item(intRow, menmCols.Quantity) = objDetail.Quantity
			Else
				cflxGrid.Item(intRow, menmCols.Quantity) = (objDetail.Quantity * -1)
			End If

			If objDetail.Column = "D" Then
				cflxGrid.Item(intRow, menmCols.Debit) = objDetail.Amount
				cflxGrid.Item(intRow, menmCols.Credit) = 0D
			Else
				cflxGrid.Item(intRow, menmCols.Debit) = 0D
				cflxGrid.Item(intRow, menmCols.Credit) = objDetail.Amount
			End If
			intRow = intRow + 1
		Next
		SetGridAddButton()
		SetTotals()

		mblnDirty = False
	End Sub

	''' <summary>
	''' Opens the description history editor. On OK the history is reloaded with the current text
	''' kept, and the caret is placed at its end.
	''' </summary>
	Private Sub btnDescriptionEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDescription.AEEditButtonClicked
		Dim frmDetails As New frmTransactionDescription

        If frmDetails.InitializeForm(cboDescription, cboDescription.AEValue) Then
            If frmDetails.ShowDialog() = DialogResult.OK Then
                ' reload the list
                LoadDescriptionCombo(False)
                If cboDescription.CanFocus Then
                    cboDescription.Focus()
                    cboDescription.SelectionStart = cboDescription.AEValue.Length
                End If
            End If
        Else
            glbError.ShowError()
        End If
	End Sub

    ''' <summary>
    ''' isActive is always True, so each test reduces to its key condition. Alt+E in English or
    ''' Alt+M in French clicks Edit, Alt+N in either language clicks Notes, and the key press is
    ''' suppressed.
    ''' </summary>
    Private Sub frmGeneralJournal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim isActive As Boolean = True

        ' CTL-KEY BUTTONS
        If isActive = (glbCulture.IsEnglish And e.Alt And e.KeyCode = Keys.E) Then
            btnEdit.PerformClick()
            e.SuppressKeyPress = True
            Exit Sub
        End If

        If isActive = (glbCulture.IsFrench And e.Alt And e.KeyCode = Keys.M) Then
            btnEdit.PerformClick()
            e.SuppressKeyPress = True
            Exit Sub
        End If

        If isActive = (e.Alt And e.KeyCode = Keys.N) Then 'Notes
            btnEditNotes.PerformClick()
            e.SuppressKeyPress = True
            Exit Sub
        End If

    End Sub
	''' <summary>
	''' Steps in order: commit the active input control; finish any open grid edit so the last typed
	''' value reaches its cell; map the form; run the warnings; then insert (new entry) or reverse
	''' and insert against the edited ID (edit mode). Any failure returns False with the form
	''' unchanged, so callers keep it open. Success clears the dirty flag and resets the form.
	''' </summary>
	Private Function SaveData() As Boolean
		' --->
		'SAVES CONTROLS TO DB
		' <---

		'ensure last control has updated it's data back into the form control

		If TypeOf Me.ActiveControl Is IAEInputControl Then
			If Not DirectCast(Me.ActiveControl, IAEInputControl).agxCommitChange Then
				glbError.ShowError()
				Return False
			End If
		End If

		If Not cflxGrid.Editor Is Nothing Then
			cflxGrid.FinishEditing()
		End If

		If MapFromForm() = False Then
			Return False
		End If
		' KEEP DIRTY TAG OF THE FORM FOR CONFIRMATION IF FORM CLOSES
		If Not mblnEditMode Then
			If Not mgrGXTransactions.TransactionWarnings(mobjTransaction, mlstTransactionDetails, "", False) Then
				Return False
			End If
			If Not mgrGXTransactions.InsertTransaction(mobjTransaction, mlstTransactionDetails, False) Then
				SetErrorFocus()
				glbError.ShowError()
				Return False
			End If
		Else
			If Not mgrGXTransactions.TransactionWarnings(mobjTransaction, mlstTransactionDetails, mstrEditTransactionID, False) Then
				Return False
			End If
			If Not mgrGXTransactions.ReverseInsertTransaction(mstrEditTransactionID, mobjTransaction, mlstTransactionDetails) Then
				SetErrorFocus()
				glbError.ShowError()
				Return False
			End If

		End If

		' reset dirty helper/form
		mblnDirty = False
        ResetForm()

		Return True

	End Function

	''' <summary>
	''' Builds the header from the date, reference, description and notes, then requests details for
	''' each grid row whose account text resolves to an ID; rows without one are skipped. Quantities
	''' are rounded to 3 places and amounts to 2, so a debit of 10.1234 is passed as 10.12. If no
	''' detail list comes back for a row, mapping stops with the error focused and shown.
	''' </summary>
	Private Function MapFromForm() As Boolean
		' --->
		'MAPS CONTROLS TO MEMBER VARIABLES FOR VALIDATION AND SAVE
		' <---
		Dim intRow As Integer
		Dim strAccountNumberText As String
		Dim strAccountID As String
		Dim strDescription As String
		Dim decQuantity As Decimal
		Dim decCredit As Decimal
		Dim decDebit As Decimal

		mobjTransaction = mgrGXTransactions.GetGeneralJournalHeader(txtTransactionDate.AEValue, cboReference.AEValue, cboDescription.AEValue, mstrInternalNotes, mblnEditMode)

        mlstTransactionDetails = New List(Of clsGXTransactionDetails)

		For intRow = 1 To (cflxGrid.Rows.Count - 1)
			strAccountNumberText = CStr(cflxGrid.Item(intRow, menmCols.Account))
			strAccountID = mgrGXAccounts.GetAccountIDFromText(strAccountNumberText, "")
			strDescription = CStr(cflxGrid.Item(intRow, menmCols.Description)).Trim
			decQuantity = utlCmn.Round(CDec(cflxGrid.Item(intRow, menmCols.Quantity)), 3)
			decDebit = utlCmn.Round(CDec(cflxGrid.Item(intRow, menmCols.Debit)), 2)
			decCredit = utlCmn.Round(CDec(cflxGrid.Item(intRow, menmCols.Credit)), 2)
			If strAccountID <> String.Empty Then
				Dim lstDetails As List(Of clsGXTransactionDetails)
				lstDetails = mgrGXTransactions.GetGeneralJournalDetails(intRow, strAccountID, strDescription, decQuantity, decDebit, decCredit)
				If lstDetails IsNot Nothing Then
					mlstTransactionDetails.AddRange(lstDetails)
				Else
                    SetErrorFocus()
                    glbError.ShowError()
					Return False
				End If
			End If
		Next intRow
		SetTotals()

		Return True
	End Function
	''' <summary>
	''' Moves focus to the control named by glbError.ErrorField. Header fields get focus directly.
	''' Grid fields are matched to a column (735 goes to column 4, Debit) on the grid row one past
	''' ErrorRow, and editing starts there. Unknown codes leave focus alone, and any exception while
	''' focusing is ignored, so the caller still shows the error.
	''' </summary>
	Private Sub SetErrorFocus()
		'set focus back to the control where failure occurred

		' error columns ,key,number 730 to 735
		'1362	Description columns Value imbalance.
		Dim intColError As Integer = -1
		Try
			Select Case glbError.ErrorField
				Case 768 'account
					cboReference.Focus()
				Case 763 ' date
					txtTransactionDate.Focus()
				Case 769 ' comment
					cboDescription.Focus()
				Case 730
					intColError = 1  'account
				Case 732
					intColError = 2  'description
				Case 733
					intColError = 3  'quantity
				Case 735
					intColError = 4  ' amount
			End Select

			If intColError <> -1 Then
                cflxGrid.Row = glbError.ErrorRow + 1
                cflxGrid.Col = intColError
                cflxGrid.Focus()
                cflxGrid.StartEditing()
			End If

		Catch
		End Try


	End Sub

	''' <summary>
	''' Notes are edited in a modal dialog. On OK the text is kept for the next save and the form is
	''' marked dirty; the edit-mode helper is also marked dirty when it exists.
	''' </summary>
	Private Sub btnEditNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditNotes.Click

		Dim frmEdit As frmTransactionNotes = New frmTransactionNotes
		If frmEdit.InitializeForm(mstrInternalNotes, "", False) = False Then
			glbError.ShowError()
			Exit Sub
		End If


		'display the form as a dialog so that the display is modal
		' else it simply closes
        If frmEdit.ShowDialog() = DialogResult.OK Then
            mstrInternalNotes = frmEdit.InternalNotes
            If Not (Me.mobjEditDirty Is Nothing) Then
                Me.mobjEditDirty.IsDirty = True
            End If

            mblnDirty = True
        End If
	End Sub


End Class
