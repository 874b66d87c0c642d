''' <summary>
''' Dialog for merging one contact into another that the user picks from a combo. The caller must
''' set MergeFromContact before the form loads, because Load reads that contact's ListName and
''' ContactID. Load fills the combo with merge candidates for that contact and disables OK when
''' there are none. OK asks for confirmation, then merges, and closes with DialogResult.OK only when
''' the merge succeeds.
''' </summary>
Friend Class frmContactMerge

    ''' <summary>
    ''' Assigned only through MergeFromContact and dereferenced during Load, so it must be set
    ''' first.
    ''' </summary>
    Private mobjMergeFromContact As clsGXContacts

#Region "Properties"

    Public WriteOnly Property MergeFromContact() As clsGXContacts
        Set(ByVal Value As clsGXContacts)
            mobjMergeFromContact = Value
        End Set
    End Property

    Public ReadOnly Property MergeToContactID() As String
        Get
            Return cboContact.AEValue
        End Get
    End Property

#End Region

#Region "Handlers"

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call AESetupBase(Me)

        Call SetGuiStrings()
        Call LoadCombos()

        ' With no candidates there is nothing to merge into, so only Cancel can close the dialog.
        If cboContact.AECount() = 0 Then
            btnOk.Enabled = False
        End If

        lblMergeFromName.agxText = mobjMergeFromContact.ListName

    End Sub

#End Region

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(2062506787, "", "", "")
        lblInstructions.Text = utlMsg.GetString(1637271080, "", "", "")
        lblMergeFrom.Text = utlMsg.GetString(-2056605929, "", "", "")
        lblMergeTo.Text = utlMsg.GetString(-1392150662, "", "", "")
        btnOk.Text = utlMsg.GetString(-1795974521, "", "", "")
        btnCancel.Text = utlMsg.GetString(143472421, "", "", "")
    End Sub

    Private Sub LoadCombos()
        cboContact.AESetup(mgrGXContacts.GetMergeContactsAsListItems(mobjMergeFromContact.ContactID), True)
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If utlMsg.ShowConfirmation(1885727199, "", "", "") = DialogResult.Yes Then
            ' When Save returns False the form stays open, so the user can pick again or cancel.
            If Save() = True Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Function Save() As Boolean
        ' The target contact is looked up from the combo's current value at click time.
        Return mgrGXContacts.MergeContacts(mobjMergeFromContact, mgrGXContacts.GetContact(cboContact.AEValue))
    End Function

End Class
