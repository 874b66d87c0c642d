''' <summary>
''' Adds or edits one enterprise (name, notes, active) through mgrGXEnterprises. Callers set
''' Enterprise to edit one (a blank form adds one) and read it back after OK.
''' </summary>
Friend Class frmGXEnterpriseEdit
    Inherits frmBase
    Implements IAEForm

    ''' <summary>
    ''' Nothing until a caller sets Enterprise; InitializeForm then replaces Nothing with a new,
    ''' active enterprise, and MapFromForm writes the entered values back into this same object,
    ''' which callers read back through Enterprise.
    ''' </summary>
    Private mobjEnterprise As clsGXEnterprises
    ''' <summary>
    ''' Decided once in InitializeForm by whether an enterprise was given. It picks the captions and
    ''' whether SaveData inserts or updates.
    ''' </summary>
    Private mintEditMode As genmEditMode = genmEditMode.intNew
    ''' <summary>
    ''' Holds the unsaved-edits flag that Form_Closing checks before asking to save.
    ''' </summary>
    Private mobjDirtyHelper As New DirtyHelperNew
    ''' <summary>
    ''' Guards setup against a second run when a caller calls InitializeForm and Load then calls it
    ''' again. A second run would hook the dirty events twice and remap the controls.
    ''' </summary>
    Private mblnInitialized As Boolean = False

#Region "Properties"

    ''' <summary>
    ''' The enterprise being edited; after OK, the saved enterprise (with its new ID when added).
    ''' </summary>
    Public Property Enterprise() As clsGXEnterprises
        Get
            Return mobjEnterprise
        End Get
        Set(ByVal value As clsGXEnterprises)
            ' Must be set before InitializeForm or Load runs. Setting it afterwards changes
            ' neither the edit mode nor the controls.
            mobjEnterprise = value
        End Set
    End Property

#End Region

#Region "Form Setup"

    ''' <summary>
    ''' Also run on Load, so the callers that only set Enterprise and call ShowDialog get a set-up
    ''' form.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm

        If mblnInitialized Then Return True

        Try
            AESetupBase(Me)
            mobjDirtyHelper.CreateEvents(Me)

            If mobjEnterprise Is Nothing Then
                mintEditMode = genmEditMode.intNew
                mobjEnterprise = New clsGXEnterprises
                ' A new enterprise starts active, so it shows up in the pickers.
                mobjEnterprise.IsActive = True
            Else
                mintEditMode = genmEditMode.intEdit
            End If

            SetGuiStrings()
            MapToForm()

            ' Cleared after MapToForm, so filling the controls never counts as an edit and closing
            ' an untouched form does not ask to save.
            mobjDirtyHelper.IsDirty = False
            mblnInitialized = True

        Catch ex As Exception
            ' The error is only recorded here; Load shows it and then closes the form.
            glbError.SetError(ex, -1, Me.Name, "", "")
            Return False
        End Try

        Return True

    End Function

    Private Sub frmGXEnterpriseEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Returns True at once when the caller already initialized the form.
        If Not InitializeForm() Then
            glbError.ShowError()
            Me.Close()
        End If
    End Sub

    Private Sub frmGXEnterpriseEdit_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtDescription.Focus()
    End Sub

    Private Sub SetGuiStrings()

        If mintEditMode = genmEditMode.intNew Then
            Me.Text = utlMsg.GetString(utlMsgBase.Business.EntEditFormHeaderAdd, "", "", "")
            lblMessage.agxText = utlMsg.GetString(utlMsgBase.Business.EnterpriseEditMessageAdd, "", "", "")
        Else
            Me.Text = utlMsg.GetString(utlMsgBase.Business.EntEditFormHeaderEdit, "", "", "")
            lblMessage.agxText = utlMsg.GetString(utlMsgBase.Business.EnterpriseEditMessageEdit, "", "", "")
        End If

        lblDescription.agxText = utlMsg.GetString(utlMsgBase.Business.EnterpriseColumnHeader, "", "", "")
        lblNotes.agxText = utlMsg.GetString(utlMsgBase.Common.Notes, "", "", "")
        chkIsActive.Text = utlMsg.GetString(utlMsgBase.Common.CheckboxIsActive, "", "", "")
        btnSave.Text = utlMsg.GetString(utlMsgBase.Common.ButtonSave, "", "", "")
        btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel, "", "", "")

    End Sub

#End Region

#Region "Data"

    Private Sub MapToForm()
        txtDescription.agxText = mobjEnterprise.Description
        txtNotes.agxText = mobjEnterprise.Notes
        chkIsActive.AEValue = mobjEnterprise.IsActive
    End Sub

    Private Sub MapFromForm()
        mobjEnterprise.Description = txtDescription.agxText
        mobjEnterprise.Notes = txtNotes.agxText
        mobjEnterprise.IsActive = chkIsActive.AEValue
    End Sub

    ''' <summary>
    ''' Returns False and leaves the form open when committing the focused control or the save
    ''' fails. On success the object holds the entered values.
    ''' </summary>
    Private Function SaveData() As Boolean

        ' Commit the value still being typed in the focused control first, or MapFromForm would
        ' read the old value.
        If TypeOf (Me.ActiveControl) Is IAEInputControl AndAlso Not DirectCast(Me.ActiveControl, IAEInputControl).agxCommitChange() Then
            glbError.ShowError()
            Return False
        End If

        MapFromForm()

        Dim blnSaved As Boolean
        ' After InsertEnterprise, mobjEnterprise carries its new ID for the caller.
        If mintEditMode = genmEditMode.intNew Then
            blnSaved = mgrGXEnterprises.InsertEnterprise(mobjEnterprise)
        Else
            blnSaved = mgrGXEnterprises.UpdateEnterprise(mobjEnterprise)
        End If

        If Not blnSaved Then
            glbError.ShowError()
            ' Moves focus to the field named in the error, where possible.
            SetErrorFocus()
            Return False
        End If

        ' Cleared so the Closing handler does not ask to save again.
        mobjDirtyHelper.IsDirty = False
        Return True

    End Function

    Private Sub SetErrorFocus()
        ' ErrorField comes from the failed save. Only Description and Notes have a control here;
        ' any other value leaves focus where it was.
        Select Case glbError.ErrorField
            Case clsGXEnterprises.menmFields.Description
                txtDescription.Focus()
            Case clsGXEnterprises.menmFields.Notes
                txtNotes.Focus()
        End Select
    End Sub

#End Region

#Region "Control Events"

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Yes saves and ends with OK, or stays open if the save fails. Cancel stays open. No
        ' closes and drops the edits.
        If mobjDirtyHelper.IsDirty Then
            BringToFront()
            Select Case utlMsg.ShowSaveConfirmation()
                Case DialogResult.Cancel
                    e.Cancel = True
                Case DialogResult.Yes
                    If SaveData() Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        e.Cancel = True
                    End If
                Case DialogResult.No
                    'do nothing
            End Select
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If SaveData() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' With unsaved edits, Form_Closing still asks to save. Answering Yes there changes the
        ' result to OK.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
