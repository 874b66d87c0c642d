''' <summary>
''' Presents a dialog listing GX enterprises in a read-only grid of ID and description, so the user
''' can pick one. The caller runs InitializeForm, or InitializeFormReAllocate to pass keys to hide
''' first; setup then formats and fills the grid. Double-clicking a row accepts with OK. On closing,
''' the ID in the current row is stored for SelectedEnterpriseID, or an empty string is stored if
''' the dialog was not accepted or the grid has no rows.
''' </summary>
Friend Class frmGXEnterprisePickerMerge
	Inherits frmBase
	Implements IAEForm

	Private mlstEnterprises As List(Of clsGXEnterprises)
	''' <summary>
	''' Starts empty, so plain InitializeForm lists every enterprise; keys are matched against
	''' EnterpriseID.
	''' </summary>
	Private mhshKeysToExclude As New Hashtable
	Private mstrEnterpriseID As String
	Private mblnReAllocate As Boolean = False

	Private Enum menmCols As Integer
		intID
		intName
	End Enum

	Public Sub New()

		' This call is required by the Windows Form Designer.
		InitializeComponent()

	End Sub

#Region " AEF Functions "

	Public ReadOnly Property SelectedEnterpriseID As String
		Get
			Return mstrEnterpriseID
		End Get
	End Property

	Public Function InitializeFormReAllocate(ByVal hshKeysToExclude As Hashtable) As Boolean

		mblnReAllocate = True
		' Must be set before InitializeForm runs, because FillGrid reads this table.
		mhshKeysToExclude = hshKeysToExclude

		Return InitializeForm()

	End Function

	Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

		AESetupBase(Me)
		SetGuiStrings()
		FormatGrid()
		FillGrid()
		AESetupResize()

		Return True

	End Function

#End Region

#Region " Form Functions "

	Private Sub SetGuiStrings()

		Text = utlMsg.GetString(-583277064, "", "", "")
		lblEnterprisesHeader.agxText = utlMsg.GetString(-553189457, "", "", "")
		btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
		btnOk.Text = utlMsg.GetString(1882883125, "", "", "")

	End Sub

	Private Sub FormatGrid()

		With flxList
			.agxInitializeGrid()
			.agxSetKeyActionEnterOff()
			.agxSetKeyActionTabOff()
			.agxSetFixedRows(0)
			.agxSetRowCount(0)

			.agxExtendLastCol = True

			.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 10, False)
			.agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, "", 135, True)

			.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row

		End With

	End Sub

	Private Sub FillGrid()

		Dim intCounter As Integer

		mlstEnterprises = mgrGXEnterprises.GetListAll()

		flxList.agxRedrawOff()
		flxList.agxClearRows()

		' The row counter moves apart from the loop because excluded enterprises get no row; with
		' three enterprises and the second excluded, the third fills the second row.
		intCounter = flxList.agxFirstRow
		For Each gxent As clsGXEnterprises In mlstEnterprises
			If (Not mhshKeysToExclude.ContainsKey(gxent.EnterpriseID)) Then
				flxList.agxAddRow()
				flxList.Item(intCounter, menmCols.intID) = gxent.EnterpriseID
				flxList.Item(intCounter, menmCols.intName) = gxent.Description

				intCounter += 1
			End If
		Next

		If (flxList.agxRowCount > 0) Then
			flxList.agxSelect(0, 1, False)
		End If

		flxList.agxRedrawOn()

	End Sub

#End Region

#Region " Control Events "

	Private Sub frmEnterprisePicker_FormClosing(ByVal sender As Object, _
		ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		' Requires at least one row, since every enterprise may have been excluded.
		If (Me.DialogResult = Windows.Forms.DialogResult.OK AndAlso flxList.agxRowCount > 0) Then
			mstrEnterpriseID = CStr(flxList.Item(flxList.Row, menmCols.intID))
		Else
			mstrEnterpriseID = String.Empty
		End If

	End Sub

	''' <summary>
	''' Setting DialogResult on a modal form closes it, and FormClosing then captures the row.
	''' </summary>
	Private Sub flxList_agxDoubleClick(sender As Object, e As C1.Win.C1FlexGrid.RowColEventArgs) Handles flxList.agxDoubleClick

		Me.DialogResult = Windows.Forms.DialogResult.OK

	End Sub

#End Region

End Class
