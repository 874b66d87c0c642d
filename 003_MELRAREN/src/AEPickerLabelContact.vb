''' <summary>
''' Label-style picker holding one contact ID, chosen in a contact selection form limited to the
''' configured contact type or emptied with the clear button. The AEValue setter raises the modified
''' event, shows the contact's list name and toggles the clear button. AESetup must give a nonzero
''' contact type before selection works, and AESetupReadOnly sets up the control without buttons.
''' </summary>
Friend Class AEPickerLabelContact
    Inherits GARDENIA.AEPickerLabel
    Implements GARDENIA.IAEValueControlString

    Private mintContactType As genmContactType
    Private mstrContactID As String


    Public Sub New()
        MyBase.New()

        ' No contact selected
        mintContactType = 0
        mstrContactID = String.Empty

        InitializeComponent()
    End Sub

    Public Property AEValue As String Implements GARDENIA.IAEValueControlString.AEValue
        Get
            Return mstrContactID
        End Get
        Set(value As String)
            ' A repeat of the current ID is ignored, so there is no modified event and no new
            ' lookup.
            If mstrContactID <> value Then
                mstrContactID = value
                AEOnModified(New GARDENIA.AEEventArgs("AEPickerLabelContact modified."))
                If mstrContactID = String.Empty Then
                    Me.Text = String.Empty
                Else
                    ' The label text comes from the contact looked up by ID through the manager.
                    Me.Text = AEGetContact.ListName
                End If
                Enable()
            End If
        End Set
    End Property

    Public Function AESetup(intValidContactType As genmContactType, Optional blnClearButton As Boolean = False) As Boolean
        ' valid type
        mintContactType = intValidContactType
        SetupControl(My.Resources.Resources.imgButtonContact, blnClearButton)
        Enable()
        Return True
    End Function

    Public Function AESetupReadOnly() As Boolean
        SetupControlNoButtons()
        Return True
    End Function

    Public Function AEGetContact() As clsGXContacts
        Return mgrGXContacts.GetContact(mstrContactID)
    End Function

    Public Overrides Sub AEShowPicker()
        ' select a contact
        If mbtnSelect IsNot Nothing Then
            SelectContact()
        End If
    End Sub

    Public Overrides Sub AEClear()
        ClearContact()
    End Sub

    ''' <summary>
    ''' Any button other than select clears the contact.
    ''' </summary>
    Private Sub AEPickerLabelContact_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles MyBase.ButtonClick
        ' which button
        If e.Button Is mbtnSelect Then
            ' seletc
            SelectContact()
        Else
            ' clear
            ClearContact()
        End If
    End Sub

    ''' <summary>
    ''' Removed is always raised, but modified only when a non-empty ID was cleared.
    ''' </summary>
    Private Sub ClearContact()
        ' work
        AEValue = String.Empty

        ' event
        AEOnRemoved(New GARDENIA.AEEventArgs("AEPickerLabelContact item removed."))
    End Sub

    Private Sub SelectContact()
        ' set up routines
        If mintContactType = 0 Then
            ' Zero means AESetup never supplied a type, so no form is shown.
            MsgBox("Contact type not set.")
            Exit Sub
        End If

        Dim forContact As New frmContactSelect

        ' The contact type is passed to the form's ShowDialog overload; only OK updates the value
        ' and raises selected.
        If forContact.ShowDialog(mintContactType) = DialogResult.OK Then
            AEValue = forContact.Contact.ContactID

            ' event
            AEOnSelected(New GARDENIA.AEEventArgs("AEPickerLabelContact item selected."))
        End If
        ' Dispose runs after either dialog result.
        forContact.Dispose()
    End Sub

    Private Sub Enable()
        If mbtnClear IsNot Nothing Then mbtnClear.Enabled = (AEValue <> String.Empty)
    End Sub

End Class
