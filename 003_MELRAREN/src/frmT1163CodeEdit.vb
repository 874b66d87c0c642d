' Shows a dialog to add or edit one T1163 code record. It copies the record's code, description,
' account type, report section and supplementary flag between a clsGXT1163Codes object and the
' form's controls. Form_Load picks the mode: with no record assigned through T1163Code it creates
' one with defaults, otherwise it maps the given record onto the controls. Saving maps the
' controls back onto that same object and passes it to mgrGXT1163Codes for insert or update,
' depending on the mode. A dirty tracker watches the controls, so closing with unsaved changes
' asks whether to save first.
Option Strict On
Option Explicit On

Friend Class frmT1163CodeEdit
	Inherits MELRAREN.frmBase

	Public Event Broadcast(Sender As Object, ev As ObserverEventArgs)
    Private mobjT1163Code As clsGXT1163Codes
    Private mintEditMode As genmEditMode
    Private mobjDirtyHelper As New DirtyHelperNew
	Private mblnMapping As Boolean = False

	''' <summary>
	''' Must be set before the form loads to open in edit mode; Form_Load reads it once to choose
	''' the mode, and after a save it holds the values written by MapFromForm.
	''' </summary>
	Public Property T1163Code() As clsGXT1163Codes
		Get
			T1163Code = mobjT1163Code
		End Get
		Set(Value As clsGXT1163Codes)
			mobjT1163Code = Value
		End Set
	End Property

	Private Sub Form_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        AESetupBase(Me)

		mobjDirtyHelper.CreateEvents(Me)

		SetGuiStrings()
		SetControls()
		LoadCombos()

		If mobjT1163Code Is Nothing Then
			mintEditMode = genmEditMode.intNew
			mobjT1163Code = New clsGXT1163Codes
			SetDefaults()
		Else
			mintEditMode = glbConstants.genmEditMode.intEdit
			MapToForm()
		End If

		SetCaption()

		' Cleared last because the tracker is wired up before defaults or mapped values are
		' written to the controls, so those writes would otherwise count as user edits.
		mobjDirtyHelper.IsDirty = False

	End Sub

	Private Sub frmT1163Edit_Shown(sender As Object, e As EventArgs) Handles Me.Shown

		txtCode.Focus()

	End Sub

	Private Sub SetGuiStrings()

		lblReportSection.agxText = utlMsg.GetString(utlMsgBase.frmT1163CodeEdit.lblReportSection)
		lblCode.agxText = utlMsg.GetString(utlMsgBase.frmT1163CodeEdit.lblCode)
		btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel)
		btnSave.Text = utlMsg.GetString(utlMsgBase.Common.ButtonSave)
		lblDescription.agxText = utlMsg.GetString(utlMsgBase.frmT1163CodeEdit.lblDescription)
		lblAccountType.agxText = utlMsg.GetString(utlMsgBase.frmT1163CodeEdit.lblAccountType)
		chkShowOnAgriStabilitySupplementary.Text = utlMsg.GetString(utlMsgBase.frmT1163CodeEdit.chkShowOnAgriStabilitySupplementary)

	End Sub

	Private Sub SetCaption()

		If mintEditMode = genmEditMode.intNew Then
			Text = utlMsg.GetString(utlMsgBase.frmT1163CodeEdit.AddCaption)
		Else
			Text = utlMsg.GetString(utlMsgBase.frmT1163CodeEdit.EditCaption)
		End If

		If mgrGXAgriStability.IsFederal Then
			' In federal mode every occurrence of 1163 in the caption is shown as 1273.
			Text = Replace(Text, "1163", "1273")
		End If

	End Sub

	Private Sub SetDefaults()

		cboAccountType.AEValue = "E"
		chkShowOnAgriStabilitySupplementary.AEValue = True

	End Sub

	Private Sub SetControls()

		' The digit count of the maximum, here 8, sets the field width, so the code box accepts
		' whole numbers from 1 to 99999999.
		Dim s As String = CStr(99999999)

		txtCode.agxNumberFmtCode(s.Length, 1, 99999999, "0")
		txtCode.TextAlign = HorizontalAlignment.Left
		txtDescription.agxMaxLength = 500

	End Sub

	Private Sub LoadCombos()

		cboAccountType.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.T1163AccountType, mgrGXStatic.genmDropDownOptions.NoOptions))
		cboReportSection.AESetup(mgrGXStatic.StSList(mgrGXStatic.genmSStatic.T1163SectionEdit, mgrGXStatic.genmDropDownOptions.NoOptions, True), True)

	End Sub

	Private Sub MapToForm()

		mblnMapping = True

		txtCode.agxValue = mobjT1163Code.Code
		txtDescription.agxText = mobjT1163Code.Description
		cboAccountType.AEValue = mobjT1163Code.AccountType
		cboReportSection.AEValue = mobjT1163Code.ReportSection
		chkShowOnAgriStabilitySupplementary.AEValue = mobjT1163Code.ShowOnAgriStabilitySupplementary

		mblnMapping = False

	End Sub

	Private Sub MapFromForm()

		mobjT1163Code.Code = txtCode.agxValueInteger
		mobjT1163Code.Description = txtDescription.agxText
		mobjT1163Code.AccountType = cboAccountType.AEValue
		mobjT1163Code.ReportSection = cboReportSection.AEValue
		mobjT1163Code.ShowOnAgriStabilitySupplementary = chkShowOnAgriStabilitySupplementary.AEValue

	End Sub

	Private Function SaveData() As Boolean

		' Commits the value still being edited in the focused control so MapFromForm reads it; a
		' rejected value shows the error and stops the save before anything is written.
		If TypeOf Me.ActiveControl Is IAEInputControl Then
			If Not (DirectCast(Me.ActiveControl, IAEInputControl)).agxCommitChange Then
				glbError.ShowError()
				Return False
			End If
		End If

		MapFromForm()

		Select Case mintEditMode
			Case genmEditMode.intNew
				If Not mgrGXT1163Codes.InsertT1163Code(mobjT1163Code) Then
					glbError.ShowError()
					SetErrorFocus()
					Return False
				End If
			Case Else
				If Not mgrGXT1163Codes.UpdateT1163Code(mobjT1163Code) Then
					glbError.ShowError()
					SetErrorFocus()
					Return False
				End If
		End Select

		mobjDirtyHelper.IsDirty = False

		Return True

    End Function

    ''' <summary>
    ''' Moves focus to the code or description box according to the field the last error reported;
    ''' other field values leave focus where it is, and any exception while focusing is ignored.
    ''' </summary>
    Private Sub SetErrorFocus()

        Try
            Select Case glbError.ErrorField
                Case 687
                    txtCode.Focus()
                Case 688
                    txtDescription.Focus()
            End Select
        Catch
        End Try

	End Sub

	Private Sub Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

		If mobjDirtyHelper.IsDirty Then

			BringToFront() 'needed when called from T1163

			' Yes saves and keeps the form open if saving fails; No closes and drops the changes;
			' Cancel keeps the form open.
			Select Case utlMsg.ShowSaveConfirmation
				Case DialogResult.Yes
					If Not SaveData() Then
						e.Cancel = True
					End If
				Case DialogResult.No
				Case DialogResult.Cancel
					e.Cancel = True
			End Select

		End If

	End Sub

	Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click

		' A successful save clears the dirty flag, so the Close below does not ask to save again.
		If SaveData() Then
			DialogResult = DialogResult.OK
			Close()
		End If

	End Sub

	Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click

		DialogResult = DialogResult.Cancel
		Close()

	End Sub

End Class
