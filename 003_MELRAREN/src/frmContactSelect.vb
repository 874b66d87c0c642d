' A dialog that lists the active contacts of one contact type with their receivable and payable
' balances, lets the user filter them, and returns the chosen contact through Contact. ShowDialog
' stores the type first, and may also reload balances as at a date, because Load builds the grid
' columns from that type and then fills them through GetData and FillGrid. An observer handler
' added at load and removed at closing reloads the grid when contacts change. Enter, double-click
' and the Select button all go through SelectItem, which sets Contact, saves the contact's name
' for the type and closes with OK.
Imports System.ComponentModel

Friend Class frmContactSelect

#Region " Windows Form Designer generated code "

	''' <summary>
	''' Values are used as grid column indexes, so they must match the order in which FormatGrid
	''' adds columns.
	''' </summary>
	Public Enum menmCols As Integer
		ContactID
		DescriptionSearch
		FullName
		ARBalance
		APBalance
	End Enum

#End Region

	''' <summary>
	''' Balances are keyed by contact ID and loaded when the form is created; the dated ShowDialog
	''' overload replaces them before Load fills the grid.
	''' </summary>
	Private mdicBalances As Dictionary(Of String, clsGXContactBalance) = mgrGXBalances.GetContactBalances
	Private mobjContact As clsGXContacts
	Private mlstContacts As List(Of clsGXContacts)
	Private mintContactType As mgrGXStatic.genmContactType
	Private mblnYERestrict As Boolean = _
	 False

#Region " observer Functions "

	Private Sub Register()
		AddHandler mgrGXObserver.GetObserver.Refresh, _
		 New clsObserver.RefreshEventHandler(AddressOf RefreshData)
	End Sub

	Private Sub UnRegister()
		RemoveHandler mgrGXObserver.GetObserver.Refresh, _
		 New clsObserver.RefreshEventHandler(AddressOf RefreshData)
	End Sub

	''' <summary>
	''' Sender carries the message kind; only contact changes cause a reload, and other messages are
	''' ignored.
	''' </summary>
	Private Sub RefreshData(ByVal Sender As Object, ByVal Args As ObserverEventArgs)
		Select Case CType(Sender, mgrGXObserver.enmObserverMessages)
			Case mgrGXObserver.enmObserverMessages.iContactsModified
				RefreshData()
		End Select
	End Sub

#End Region

	''' <summary>
	''' Keeps the ID from column 0 of the current row, reloads and refills the grid, then reselects
	''' that contact if it is still listed.
	''' </summary>
	Public Sub RefreshData()
		Dim strSearchString As String = String.Empty

		If flxMain.agxGetFilterRows > 0 Then
			strSearchString = CStr(flxMain(flxMain.Row, 0))
		End If
		mlstContacts.Clear()
		GetData()
		FillGrid()
		If strSearchString <> String.Empty Then
			SelectEdited(strSearchString)
		End If

	End Sub


	Public ReadOnly Property Contact() As clsGXContacts
		Get
			Return mobjContact
		End Get
	End Property

	''' <summary>
	''' Reloads balances as at the given date, then defers to the type-only overload.
	''' </summary>
	Public Overloads Function ShowDialog(ByVal intContactType As mgrGXStatic.genmContactType, ByVal dtmAsAtDate As Date) As DialogResult
		mdicBalances = mgrGXBalances.GetContactBalances(dtmAsAtDate)
		Return ShowDialog(intContactType)
	End Function

	Public Overloads Function ShowDialog(ByVal intContactType As mgrGXStatic.genmContactType) As DialogResult
		mintContactType = intContactType
		CenterToParent()
		Return MyBase.ShowDialog()
	End Function


#Region " Form Contact Functions "

	Private Sub CardList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		AESetupBase(Me)

		' Filtering runs on the DescriptionSearch column, which joins the name and both balances,
		' so typed amounts match as well as names.
		flxMain.agxSetFilter(lblFilter, txtFilter, menmCols.DescriptionSearch, -1)
		btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")

		' Contact types not listed here keep the existing caption.
		Select Case mintContactType
			Case mgrGXStatic.genmContactType.Customer
				Text = utlMsg.GetString(-1556119880, "", "", "")
			Case mgrGXStatic.genmContactType.Supplier
				Text = utlMsg.GetString(1867987240, "", "", "")
			Case mgrGXStatic.genmContactType.Personal
				Text = utlMsg.GetString(-262605473, "", "", "")
		End Select

		FormatGrid()
		GetData()
		FillGrid()

		Register()

		AESetupResize()
	End Sub

	Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
		Dim strLastAccountCard As String

		strLastAccountCard = mgrGXContacts.GetLastCardString(mintContactType)
		If strLastAccountCard <> String.Empty Then
			With flxMain
				' Rows are matched on the FullName column, so each contact sharing the saved name
				' is selected in turn.
				For intLoop As Integer = .agxFirstRow To .agxLastRow
					If CStr(flxMain(intLoop, menmCols.FullName)) = strLastAccountCard Then
						.agxSelect(intLoop, menmCols.FullName, True)
					End If
				Next
			End With
		End If

	End Sub

	Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
		SelectItem()

	End Sub

	Private Sub flxMain_agxAfterFilter() Handles flxMain.agxAfterFilter
		Enable()

	End Sub

	Private Sub flxMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles flxMain.DoubleClick
		SelectItem()
	End Sub

	Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Close()

	End Sub

	Private Sub btnAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAdd.Click
		Add()
		flxMain.Focus()

	End Sub

	Private Sub flxMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flxMain.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			SelectItem()
		End If
	End Sub


	Private Sub GetData()
		mlstContacts = mgrGXContacts.GetActiveListByContactType(mintContactType)

	End Sub

	Private Sub FormatGrid()
		Dim objGrid As agxFlexGrid

		objGrid = flxMain
		objGrid.agxInitializeGrid()
		objGrid.agxSetKeyActionEnterOff()
		objGrid.agxSetKeyActionTabOff()
		objGrid.agxSetRowCount(0)
		objGrid.agxExtendLastCol = True
		objGrid.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row

		If glbCulture.IsFrench Then
			objGrid.Rows(0).HeightDisplay *= 2
		End If


		' These two narrow columns hold the contact ID and the search text, in menmCols order.
		objGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
		objGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)

		' Personal contacts still get two narrow balance columns so that the ARBalance and
		' APBalance indexes stay valid.
		If mintContactType = mgrGXStatic.genmContactType.Personal Then
			objGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(429324785, "", "", ""), 2000, True)
			objGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
			objGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
		Else
			objGrid.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(429324785, "", "", ""), 250, True)
			objGrid.agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(1123789915, "", "", ""), 80, True)
			objGrid.agxAddCol(agxFlexGrid.meStyle.iCurrencyReadOnly, utlMsg.GetString(1123722265, "", "", ""), 80, True)
		End If

		objGrid = Nothing

	End Sub

	Private Sub FillGrid()
		With flxMain
			.agxRedrawOff()
			.agxClearRows()

			For Each objContact As clsGXContacts In mlstContacts
				.agxAddRow()

				FillGrid(.agxLastRow, objContact)

			Next

			.agxRedrawOn()
			' Resets the selection before the filter is applied again to the freshly filled rows.
			.agxSelect(0, 0, False)
			.agxApplyFilter()
		End With
		Enable()

	End Sub

	Private Sub FillGrid(ByVal intRow As Integer, ByVal obj As clsGXContacts)
		Dim strDescriptionList As String
		Dim decARBalance As Decimal = 0
		Dim decAPBalance As Decimal = 0

		' A contact with no balance entry shows zero for both balances.
		If mdicBalances.ContainsKey(obj.ContactID) Then
			decARBalance = mdicBalances(obj.ContactID).ReceivableBalance
			decAPBalance = mdicBalances(obj.ContactID).PayableBalanceIncludingCredits
		End If

		' For example, a contact named Smith with a receivable of 12.5 and a payable of 0 gets the
		' search text "Smith,12.5,0"; the decimals are converted using the current culture.
		strDescriptionList = obj.ListName & "," & decARBalance & "," & decAPBalance

		flxMain(intRow, menmCols.ContactID) = obj.ContactID.ToString
		flxMain(intRow, menmCols.DescriptionSearch) = strDescriptionList
		flxMain(intRow, menmCols.FullName) = obj.ListName
		flxMain(intRow, menmCols.ARBalance) = decARBalance
		flxMain(intRow, menmCols.APBalance) = decAPBalance

	End Sub

	''' <summary>
	''' Runs after each fill and each filter, so Select is enabled only while at least one row stays
	''' visible.
	''' </summary>
	Public Sub Enable()
		If flxMain.agxGetFilterRows() > 0 Then
			btnSelect.Enabled = True
		Else
			btnSelect.Enabled = False
		End If

	End Sub

	Private Function SetContact() As clsGXContacts
		' Reads the ID from column 0 and the name from column 2 of the current row; the name is
		' saved as the last card for this contact type.
		mobjContact = mgrGXContacts.GetContact(CType(flxMain(flxMain.Row, 0), String))

		mgrGXContacts.SetLastCardString(mintContactType, CType(flxMain(flxMain.Row, 2), String))
		Return mobjContact

	End Function

	Private Sub Add()
		Dim frmActive As New frmContactEdit

		' If the editor fails to initialize, the error is shown and nothing is added.
		If frmActive.InitializeForm() = False Then
			glbError.ShowError()
			Exit Sub
		End If

		' When modal, the filter is cleared so the new contact shows, and it is selected after the
		' reload; otherwise the editor opens as an MDI child and this method does not wait for it.
		If Modal Then
			If frmActive.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
				flxMain.agxClearFilter()
				RefreshData()
				SelectEdited(frmActive.Contact.ContactID)
			End If

		Else
			utlForm.SetFormProperties(frmActive, MdiParent)
			frmActive.Show()
		End If

	End Sub

	Private Sub SelectEdited(ByVal strContactID As String)
		With flxMain
			For intLoop As Integer = .agxFirstRow To .agxLastRow
				If CStr(flxMain(intLoop, menmCols.ContactID)) = strContactID Then
					.agxSelect(intLoop, menmCols.FullName, True)
				End If
			Next
		End With
	End Sub

	Private Sub SelectItem()
		' Without a visible row there is nothing to select, so the dialog stays open.
		If flxMain.agxGetFilterRows() = 0 Then
			Exit Sub
		End If

		SetContact()

		DialogResult = Windows.Forms.DialogResult.OK
		Close()

	End Sub

	Private Sub CardList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		' Pairs with Register in Load, so a closed form no longer gets refresh events.
		UnRegister()
	End Sub

	''' <summary>
	''' A second Load handler; it sets the button captions, and Cancel's caption is also set in
	''' CardList_Load.
	''' </summary>
	Private Sub FillFrenchCaptions(sender As Object, e As EventArgs) Handles Me.Load
		btnAdd.Text = utlMsg.GetString(-1795630370, "", "", "")
		btnSelect.Text = utlMsg.GetString(263129441, "", "", "")
		btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
	End Sub

#End Region

End Class
