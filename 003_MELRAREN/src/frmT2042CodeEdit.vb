' Dialog form that creates or edits one T2042 code record held in a clsGXT2042Codes object. One of
' the two InitializeForm overloads with an argument must run before showing: passing an existing
' object puts the form in edit mode and copies its values into the controls, while passing an
' account type starts a new object. Saving copies the controls back to the object and calls the
' insert or update manager method by mode. A dirty tracker drives the save prompt on close.
Imports System.ComponentModel
Imports MELRAREN.utlMsg

Partial Friend Class frmT2042CodeEdit
	Inherits frmBase
	Implements IAEForm

	Private mobjT2042Code As clsGXT2042Codes
	Private mstrAccountType As String
	Private mintEditMode As genmEditMode
	Private mobjDirtyHelper As New DirtyHelperNew
	Private mblnMapping As Boolean = False

	Public Event Broadcast(ByVal Sender As Object, ByVal ev As ObserverEventArgs)

	Public ReadOnly Property T2042Code() As clsGXT2042Codes
		Get
			Return mobjT2042Code
		End Get
	End Property

	Public Function InitializeForm(ByVal objT2042Code As clsGXT2042Codes) As Boolean
		mobjT2042Code = objT2042Code

		Return InitializeFormCommon()
	End Function

	Public Function InitializeForm(ByVal strAccountType As String) As Boolean
		mstrAccountType = strAccountType

		Return InitializeFormCommon()
	End Function

	''' <summary>
	''' The parameterless interface version does no setup and returns False.
	''' </summary>
	Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
		Return False
	End Function

	Private Function InitializeFormCommon() As Boolean
		AESetupBase(Me)

		mobjDirtyHelper.CreateEvents(Me)

		SetGuiStrings()
		SetControls()

		' Edit mode is chosen only when the object overload supplied a record; otherwise a fresh
		' record carries the given account type.
		If mobjT2042Code Is Nothing Then
			mintEditMode = genmEditMode.intNew
			mobjT2042Code = New clsGXT2042Codes
			mobjT2042Code.AccountType = mstrAccountType
		Else
			mintEditMode = genmEditMode.intEdit
			MapToForm()
		End If

		SetCaption()

		' Reset after mapping so values loaded into the controls don't count as user changes.
		mobjDirtyHelper.IsDirty = False

		Return True
	End Function

	Private Sub frmT2042Edit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		txtCode.Focus()
	End Sub

	Private Sub SetGuiStrings()
		lblCode.agxText = GetString(1819747313, "", "", "")
		btnCancel.Text = GetString(-227292745, "", "", "")
		btnSave.Text = GetString(-952164610, "", "", "")
		lblDescription.agxText = GetString(-2013667308, "", "", "")
	End Sub

	Private Sub SetCaption()
		If mintEditMode = genmEditMode.intNew Then
			Me.Text = GetString(1916774493, "", "", "")  'New
		Else
			Me.Text = GetString(-1753197726, "", "", "")  'Edit
		End If
	End Sub

	Private Sub SetControls()
		' Width is the digit count of 99999999, so 8, and values are limited to 1 through
		' 99999999.
		txtCode.agxNumberFmtCode(CStr(99999999).Length, 1D, 99999999D, "0")
		txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
		txtDescription.agxMaxLength = 500
	End Sub

	Private Sub MapToForm()

		mblnMapping = True

		txtCode.agxValue = (mobjT2042Code.Code)
		txtDescription.agxText = (mobjT2042Code.Description)

		mblnMapping = False

	End Sub

	Private Sub MapFromForm()

		mobjT2042Code.Code = txtCode.agxValueInteger
		mobjT2042Code.Description = txtDescription.agxText
		If mintEditMode = genmEditMode.intNew Then
			mobjT2042Code.AccountType = mstrAccountType
		End If
	End Sub

	Private Function SaveData() As Boolean
		' The focused input control's pending edit is committed first; if it rejects the value,
		' the save stops before anything is mapped.
		If TypeOf (Me.ActiveControl) Is IAEInputControl AndAlso Not DirectCast(Me.ActiveControl, IAEInputControl).agxCommitChange() Then
			Call ShowError()
			Return False
		Else
			MapFromForm()

			Select Case mintEditMode

				Case genmEditMode.intNew
					If Not mgrGXT2042Codes.InsertT2042Code(mobjT2042Code) Then
						Call ShowError()
						SetErrorFocus()
						Return False
					End If

				Case genmEditMode.intEdit
					If Not mgrGXT2042Codes.UpdateT2042Code(mobjT2042Code) Then
						Call ShowError()
						SetErrorFocus()
						Return False
					End If

			End Select
			' Cleared only after a successful insert or update, so a failed save still prompts on
			' close.
			mobjDirtyHelper.IsDirty = False
			Return True
		End If

	End Function

	Private Sub SetErrorFocus()
		Try
			' Focus moves to the control matching the error field; any other value leaves focus as
			' is, and focus errors are swallowed.
			Select Case ErrorField
				Case 694
					txtCode.Focus()
				Case 695
					txtDescription.Focus()
			End Select
		Catch
		End Try
	End Sub

	Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
		If mobjDirtyHelper.IsDirty Then
			BringToFront()
			Select Case utlMsg.ShowSaveConfirmation()
				Case DialogResult.Cancel
					e.Cancel = True

				Case DialogResult.Yes
					' Closing is cancelled when the save fails, keeping the form open with the
					' error shown.
					If Not SaveData() Then e.Cancel = True

				Case DialogResult.No
					'do nothing

			End Select
		End If
	End Sub

	Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
		If Me.SaveData() Then
			' The dirty flag is already clear after a save, so Close does not prompt again.
			Me.DialogResult = Windows.Forms.DialogResult.OK
			Me.Close()
		End If

	End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		' Close still raises Closing, so unsaved changes still bring up the save confirmation.
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

End Class
