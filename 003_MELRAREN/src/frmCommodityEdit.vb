' Runs a dialog form that creates or edits one commodity record, holding its description and
' quantity label in two memorized combo boxes. Calling InitializeForm with an ID switches to edit
' mode and loads that record. Calling it with no ID leaves the form in new mode with blank fields.
' Saving commits any pending input in the focused control, copies both fields into the commodity,
' then inserts or updates it through mgrGXCommodities. Closing with unsaved changes asks whether
' to save first.
#Region " Imports "
Imports System.Windows.Forms

#End Region

Friend Class frmCommodityEdit
    Inherits frmBase

#Region "Data Members"
    Private mobjDirtyHelper As New DirtyHelperNew
    ''' <summary>
    ''' Only the overload that takes an ID switches this to edit mode, which then picks the caption
    ''' and makes SaveData update instead of insert.
    ''' </summary>
    Private mintEditMode As glbConstants.genmEditMode = glbConstants.genmEditMode.intNew
    Private mobjCommodity As clsGXCommodities
    ''' <summary>
    ''' While empty, LoadDefault fetches nothing and the cleared fields stay blank.
    ''' </summary>
    Private mstrDefaultCommodityID As String = String.Empty
    Private mblnLoading As Boolean = True
#End Region

#Region "Properties"
    Public ReadOnly Property Commodity() As clsGXCommodities
        Get
            ' After a successful save this holds the inserted or updated object, so callers can
            ' read it once the dialog returns OK.
            Return mobjCommodity
        End Get
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Both fields are set before delegating because SetGuiStrings and LoadDefault read them.
    ''' </summary>
    Public Function InitializeForm(ByVal strDefaultCommodityID As String) As Boolean

        mstrDefaultCommodityID = strDefaultCommodityID
        mintEditMode = glbConstants.genmEditMode.intEdit
        Return Me.InitializeForm

    End Function
    Public Function InitializeForm() As Boolean

        ' Dirty tracking is hooked first so later value changes reach it, and ClearForm runs
        ' before LoadDefault so the loaded values replace the blanks. Any exception is logged and
        ' reported as False.
        Try
            AESetupBase(Me)
            Call InitDirty()
            Call SetGuiStrings()
            Call LoadMemorizedCombos()
            Call ClearForm()
            Call LoadDefault()
            Call EnableForm()
            mblnLoading = False
            ' Cleared last because setting combo values during setup can mark the form dirty.
            mobjDirtyHelper.IsDirty = False

        Catch objException As Exception
            glbError.SetError(objException, -1092695134, Me.Name, "", "")
            Return False
        End Try

        Return True

    End Function

#End Region

#Region "Private Methods"
    Private Sub SetGuiStrings()

        If mintEditMode = glbConstants.genmEditMode.intEdit Then
            Me.Text = utlMsg.GetString(-782805262, "", "", "")
        Else
            Me.Text = utlMsg.GetString(1236863389, "", "", "")
        End If

        lblDescription.agxText = utlMsg.GetString(-233450972, "", "", "")
        lblQuantityLabel.agxText = utlMsg.GetString(-1148423913, "", "", "")

        btnSave.Text = utlMsg.GetString(-952164610, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")

    End Sub

    Private Sub LoadMemorizedCombos()

        ' The combo lists are filled here, before ClearForm and LoadDefault set the combos'
        ' values.
        cboDescription.AESetup(50, mgrGXCommodities.GetInventoryAccountDescriptions, False)
        cboQuantityLabel.AESetup(10, mgrGXCommodities.GetQuantityLabels, False)

    End Sub

    Private Sub EnableForm()

        EnableEdit(True)
        EnableButtons()

    End Sub

    Private Sub EnableEdit(ByVal blnEnable As Boolean)
        cboDescription.Enabled = blnEnable
        cboQuantityLabel.Enabled = blnEnable
    End Sub

    Private Sub EnableButtons()
        btnSave.Enabled = True
    End Sub

    Private Sub InitDirty()
        mobjDirtyHelper.CreateEvents(Me)
    End Sub

    Private Sub ClearForm()
        cboDescription.AEValue = String.Empty
        cboQuantityLabel.AEValue = String.Empty
        mobjDirtyHelper.IsDirty = False
    End Sub

    Private Function LoadDefault() As Boolean
        If mstrDefaultCommodityID = String.Empty Then
            Return True
        End If
        If GetData() = False Then
            Return False
        End If
        Call MapToForm()
        Return True


    End Function

    Private Sub MapToForm()
        cboDescription.AEValue = mobjCommodity.Description
        cboQuantityLabel.AEValue = mobjCommodity.QuantityLabel
        ' Loaded values are not user edits, so the flag is reset after they are mapped in.
        mobjDirtyHelper.IsDirty = False
    End Sub

    Private Sub MapFromForm()
        'just the text portion of the AEMemorized combos
        mobjCommodity.Description = cboDescription.AEValue
        mobjCommodity.QuantityLabel = cboQuantityLabel.AEValue
    End Sub

    Private Function GetData() As Boolean
        mobjCommodity = mgrGXCommodities.GetByKey(mstrDefaultCommodityID)
        Return True
    End Function

    Private Function SaveData() As Boolean

        ' The focused input control must commit its pending edit before AEValue is read. If the
        ' commit fails, the error is shown and nothing is saved.
        If TypeOf Me.ActiveControl Is IAEInputControl Then
            If CType(Me.ActiveControl, IAEInputControl).agxCommitChange = False Then
                glbError.ShowError()
                Return False
            End If
        End If

        ' In new mode a fresh object is built on every attempt, so a failed insert leaves nothing
        ' behind. Edit mode writes over the object that GetData loaded.
        Select Case mintEditMode
            Case glbConstants.genmEditMode.intNew
                mobjCommodity = New clsGXCommodities
                Call MapFromForm()

                If mgrGXCommodities.InsertCommodity(mobjCommodity) = False Then
                    glbError.ShowError()
                    Call SetErrorFocus()
                    Return False
                End If

            Case Else
                Call MapFromForm()
                If mgrGXCommodities.UpdateCommodity(mobjCommodity) = False Then
                    glbError.ShowError()
                    Call SetErrorFocus()
                    Return False
                End If
        End Select

        mobjDirtyHelper.IsDirty = False
        Return True

    End Function

    Private Sub SetErrorFocus()
        Try
            ' Moves focus to the combo that matches the field reported by the failed save. Any
            ' other value leaves focus where it is, and focus errors are ignored.
            Select Case glbError.ErrorField
                Case 269 : cboDescription.Focus()
                Case 270 : cboQuantityLabel.Focus()
            End Select
        Catch
        End Try
    End Sub

    Private Sub SetObjectsToNothing()
        mobjCommodity = Nothing
    End Sub

#End Region

#Region "Event Procedures"
    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.FormClosing

        If CType(e, FormClosingEventArgs).CloseReason = CloseReason.MdiFormClosing Then
            'MdiFormClosing will handle closing for all child forms.
            e.Cancel = True
            Exit Sub
        End If

        If mobjDirtyHelper.IsDirty Then
            Me.BringToFront()
            ' Yes saves, but the form stays open if the save fails. No closes the form and
            ' discards the changes. Cancel keeps the form open.
            Select Case utlMsg.ShowSaveConfirmation()
                Case DialogResult.Yes
                    If SaveData() = False Then
                        e.Cancel = True
                    End If
                Case DialogResult.No
                    'nop
                Case DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' OK is set only on success, which closes the modal dialog. SaveData has already cleared
        ' the dirty flag, so the closing handler does not prompt again.
        If SaveData() Then DialogResult = DialogResult.OK
    End Sub

    Private Sub cboDescription_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboDescription.SelectedValueChanged
        Dim objAccount As clsGXAccounts
        ' When the entered description matches an account, that account's quantity label replaces
        ' the current one. With no match, the label is left unchanged.
        objAccount = mgrGXAccounts.GetAccountFromText(cboDescription.AEValue, "")
        If objAccount IsNot Nothing Then
            cboQuantityLabel.AEValue = objAccount.QuantityLabel
        End If
    End Sub

#End Region

End Class
