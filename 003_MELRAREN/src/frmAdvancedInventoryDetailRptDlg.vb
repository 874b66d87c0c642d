''' <summary>
''' Shows the accounts that have inventory detail in a checkbox grid, filtered by the status combo,
''' and builds a grid report for the ticked accounts over a date range. InitializeReport sets the
''' captions, loads the combo, lays out the three columns and then fills the grid. The combo must be
''' loaded before FillGrid, because the fill reads its value. The selected-account list is shared
''' state: GetSelectedAccounts rebuilds it from the ticks, and FillGrid re-ticks any row whose
''' account is in it.
''' </summary>
Friend Class frmAdvancedInventoryDetailRptDlg

	''' <summary>
	''' Account numbers ticked at the last GetSelectedAccounts call. It starts empty, so the first
	''' fill leaves every row unticked.
	''' </summary>
	Private mlstSelectedAccountNumbers As List(Of Integer) = New List(Of Integer)

	''' <summary>
	''' The enum values double as grid column indexes and follow the order of the agxAddCol calls in
	''' FormatGrid: 0 is the account number, 1 the checkbox and 2 the description.
	''' </summary>
	Private Enum menmCols
		intAccountNumber
		intSelected
		intAccountDescription
	End Enum

	Public Overrides ReadOnly Property Style() As ReportStyle
		Get
			Return ReportStyle.Grid
		End Get
	End Property

	Public Overrides ReadOnly Property IsReady() As Boolean
		Get
			' The report is ready only when the current status filter has listed at least one
			' account.
			Return (cflxAccounts.agxRowCount > 0)
		End Get
	End Property


	Public Overrides Function InitializeReport() As Boolean
		Try
			SetGuiStrings()
			LoadCombos()
			FormatGrid()
			FillGrid()
		Catch exc As Exception
               ' Any exception during setup is recorded and reported as a failed initialization.
               glbError.SetError(exc, -1, "", "", "")
               Return False
		End Try
           Return True
	End Function

	Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
		cflxAccounts.agxTurnOnHighlighting(btnAll, 1)
	End Sub

	'''''''''''''''''''''''''''''
	'Private routines: Initialization
	'''''''''''''''''''''''''''''
	Private Sub SetGuiStrings()
           btnAll.Text = utlMsg.GetString(-727764931, "", "", "")
           lblHeader.Text = utlMsg.GetString(470825306, "", "", "")
           lblActivity.agxText = utlMsg.GetString(-1859094080, "", "", "")
	End Sub
	Private Sub LoadCombos()
		cboStatus.AESetup(mgrGXStatic.StIList(mgrGXStatic.genmIStatic.ActiveStatus, mgrGXStatic.genmDropDownOptions.AddAllBottom), 1)
	End Sub
	Private Sub FormatGrid()
		With cflxAccounts
		    .agxInitializeGrid()
		    .agxSelectionOff()
		    ' This zero-width column keeps the account number that GetSelectedAccounts reads back
		    ' for each ticked row.
		    .agxAddCol(agxFlexGrid.meStyle.iInteger, String.Empty, 0, False)
		    .agxAddCol(agxFlexGrid.meStyle.iCheckBox, String.Empty, 16, True)
			.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, utlMsg.GetString(-1333017629, "", "", ""), 200, True)
			.agxExtendLastCol = True
		End With
	End Sub

	'''''''''''''''''''''''''''''''''
	'Private routines: Grid support
	'''''''''''''''''''''''''''''''''
	Private Sub FillGrid()
		Dim marIndex As Integer
		With cflxAccounts
			.agxRedrawOff()
			.agxClearRows()
			' The combo's current value, turned into a boolean, decides which accounts are listed.
			For Each mobjAcct As clsGXAccounts In mgrGXAccounts.GetAccountsWithInventoryDetail(mgrGXStatic.StGetActiveStatusBoolean(cboStatus.AEValue))
				marIndex = .agxAddRow()
                   .Item(marIndex, menmCols.intAccountNumber) = mobjAcct.AccountNumber
                   .Item(marIndex, menmCols.intAccountDescription) = mobjAcct.ToString()
				' Only accounts recorded by the last GetSelectedAccounts call are ticked
				' again; a status change records the current ticks before refilling.
				If mlstSelectedAccountNumbers.Contains(mobjAcct.AccountNumber) Then
					.agxSetCellCheck(marIndex, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Checked)
				Else
					.agxSetCellCheck(marIndex, menmCols.intSelected, C1.Win.C1FlexGrid.CheckEnum.Unchecked)
				End If
			Next
			.agxRedrawOn()
		End With
           RefreshState()
       End Sub
	Public Overrides Function Generate() As Boolean
		Return GenerateGrid()
	End Function

	Private Sub GetSelectedAccounts()
		Dim marRow As Integer
		mlstSelectedAccountNumbers.Clear()
		With cflxAccounts
			For marRow = .agxFirstRow To .agxLastRow
				If .GetCellCheck(marRow, menmCols.intSelected) = C1.Win.C1FlexGrid.CheckEnum.Checked Then
					mlstSelectedAccountNumbers.Add(CInt(.Item(marRow, menmCols.intAccountNumber)))
				End If
			Next
		End With
	End Sub

	Public Overrides Function GenerateGrid() As Boolean
		Dim mdatDateFrom As Date
		Dim mdatDateTo As Date
		Dim mcolAdvancedInventory As List(Of clsLinqAdvancedInventory)

		GetSelectedAccounts()
		If mlstSelectedAccountNumbers.Count = 0 Then
			'no inventory account is selected
               glbError.SetError(-1398724500, "", "", "")
               Return False
		End If

		mdatDateFrom = Me.agxDateRange.agxDateFrom
		mdatDateTo = Me.agxDateRange.agxDateTo
		'swap the dates if necessary
		If mdatDateFrom > mdatDateTo Then utlCmn.Swap(mdatDateFrom, mdatDateTo)

		'get the report data
		mcolAdvancedInventory = utlRptLinq.GetReportData_AdvancedInventory(mlstSelectedAccountNumbers, mdatDateFrom, mdatDateTo)

		'check record count
           If mcolAdvancedInventory.Count = 0 Then
               glbError.SetError(-9501905, "", "", "")
               Return False
		End If
		mfrmReportViewer.SetGridReport(utlRptGrids.FillGridAdvancedInventory(mcolAdvancedInventory))
           ' Success depends on whether the viewer actually holds content after the grid is set.
           Return mfrmReportViewer.HasContent
       End Function

	Private Sub cboStatus_AEModified(sender As Object, e As EventArgs) Handles cboStatus.AEModified
		' Ticks must be recorded first, because FillGrid clears every row and re-ticks them only
		' from the list.
		GetSelectedAccounts()
		FillGrid()
	End Sub

End Class
