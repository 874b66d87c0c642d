' A lookup editor lists active contacts of one contact type together with their balances and
' exposes the selected contact ID as a string. AESetup stores the type, optionally shows add and
' clear buttons, and builds columns whose display member and balance column depend on whether the
' type is personal, customer or supplier. The add button opens the contact edit form, reloads the
' list and selects the saved contact if it belongs to this list; the clear button empties the
' selection and raises a removed event. The value held on Enter is compared on Leave, and a change
' records the contact's full name as the last card string for the type.
Imports GARDENIA
Imports DevExpress.XtraEditors
Imports System.ComponentModel

<ToolboxItem(True)>
Friend Class AEPickerLookupContact
    Inherits GARDENIA.AEPickerLookup
    Implements IAEValueControlString

    ''' <summary>
    ''' Stays None until AESetup; SelectContact refuses to open the form while it is None.
    ''' </summary>
    Private mintContactType As genmContactType = genmContactType.None
    ''' <summary>
    ''' The last ID reported through AEOnModified, used to skip repeated change events.
    ''' </summary>
    Private mstrLastContactID As String = String.Empty
    ''' <summary>
    ''' The AEValue captured when the control gains focus, compared on Leave to detect a change made
    ''' during this visit.
    ''' </summary>
    Private mstrLastContactValue As String = Nothing

#Region "Properties and Methods for Interface IAEValueControlString"
    Property AEValue() As String Implements IAEValueControlString.AEValue
        Get
            If EditValue Is Nothing Then
                Return String.Empty
            Else
                Return EditValue.ToString
            End If
        End Get
        Set(ByVal value As String)
            If EditValueString() <> value Then
                ' An empty string or an ID not in the loaded list clears the selection.
                If value = String.Empty OrElse ListContains(value) = False Then
                    EditValue = Nothing
                Else
                    EditValue = value
                End If
            End If
        End Set
    End Property
#End Region

    Sub New()
        InitializeComponent()
    End Sub

    Private Function EditValueString() As String
        If EditValue Is Nothing Then
            Return String.Empty
        Else
            Return Me.EditValue.ToString()
        End If
    End Function

    'setup
    Public Overloads Function AESetup(ByVal intValidContactType As genmContactType, Optional ByVal blnAddButton As Boolean = False, Optional ByVal blnClearButton As Boolean = False) As Boolean
        mintContactType = intValidContactType
        mstrLastContactID = String.Empty
        ' Both buttons are optional and default to hidden.
        SetupControl(blnAddButton, blnClearButton)
        SetupBinding()
        LoadDropdown()
        Return True
    End Function

    ''' <summary>
    ''' Select the first item in the list
    ''' </summary>
    Public Sub AESelectFirst()
        ' Assumes AESetup has loaded at least one contact; an empty list has no item 0.
        EditValue = DirectCast(Me.Properties.DataSource, List(Of clsGXContacts))(0).ContactID
    End Sub

    'helpers
    Private Function ListContains(strContactID As String) As Boolean

        ' Unlike the other checks, this guard returns False when AESetup has not yet loaded a data
        ' source.
        If Properties.DataSource Is Nothing Then
            Return False
        ElseIf DirectCast(Properties.DataSource, List(Of clsGXContacts)).Find(Function(x) x.ContactID = strContactID) Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    'load dropdown
    Private Sub SetupBinding()
        EditValue = Nothing
        Me.Properties.Columns.Clear()
        Me.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo(clsGXContacts.menmFieldsCustom.ListName.ToString, 300))
        Properties.ValueMember = clsGXContacts.menmFields.ContactID.ToString
        ' Personal shows the list name only; Customer and Supplier each get their own display
        ' string and a balance column, formatted so -50 shows as (50.00) and zero shows blank. For
        ' None no display member is set.
        Select Case mintContactType
            Case genmContactType.Personal
                Properties.DisplayMember = clsGXContacts.menmFieldsCustom.ListName.ToString
            Case genmContactType.Customer
                Properties.DisplayMember = clsGXContacts.menmFieldsCustom.DropDownStringCustomer.ToString
                Me.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo(clsGXContacts.menmFieldsCustom.PickerLookupCustomerBalance.ToString, "", 100, DevExpress.Utils.FormatType.Custom, "##,###,###.00;(##,###,###.00);#", True, DevExpress.Utils.HorzAlignment.Far))
            Case genmContactType.Supplier
                Properties.DisplayMember = clsGXContacts.menmFieldsCustom.DropDownStringSupplier.ToString
                Me.Properties.Columns.Add(New DevExpress.XtraEditors.Controls.LookUpColumnInfo(clsGXContacts.menmFieldsCustom.PickerLookupSupplierBalance.ToString, "", 100, DevExpress.Utils.FormatType.Custom, "##,###,###.00;(##,###,###.00);#", True, DevExpress.Utils.HorzAlignment.Far))
        End Select
    End Sub

    Private Sub LoadDropdown()
        Properties.DataSource = mgrGXContacts.GetActiveListWithBalanceByContactType(mintContactType)
    End Sub


    Public Function AEGetContact() As clsGXContacts
        If EditValue Is Nothing Then
            Return Nothing
        Else
            ' The contact is fetched again from the manager by ID rather than taken from the bound
            ' row.
            Return (mgrGXContacts.GetContact(EditValue.ToString))
        End If
    End Function

    Public Function AEGetContactString() As String
        Dim objC As clsGXContacts = AEGetContact()
        If objC Is Nothing Then
            Return String.Empty
        Else
            ' Returns an empty string when nothing is selected or no contact is found for the ID.
            Return objC.ListName
        End If
    End Function

    Public Overrides Sub AEShowPicker()
        SelectContact()
    End Sub

    Public Overrides Sub AEClear()
        ClearContact()
    End Sub

    Private Sub AEPickerLabelContact_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles Me.ButtonClick
        ' Select Case on a Boolean: True means the add button; otherwise only the clear button
        ' acts, and other buttons are ignored.
        Select Case e.Button Is mbtnAdd
            Case True
                SelectContact()
            Case Else
                If e.Button Is mbtnClear Then
                    ClearContact()
                End If
        End Select
    End Sub

    Private Sub SelectContact()
        If mintContactType = genmContactType.None Then
            MsgBox("Contact type not set.")
        Else
            ' Using disposes the form once the dialog closes, whatever the result.
            Using objF As New frmContactEdit
            If Not objF.InitializeForm Then
                glbError.ShowError()
            Else
                'show form
                If objF.ShowDialog() = DialogResult.OK Then
                    LoadDropdown()
                    ' A saved contact is selected only if it is in the reloaded active list for
                    ' this type, so a contact of another type is saved but not selected.
                    If ListContains(objF.Contact.ContactID) Then
                        EditValue = objF.Contact.ContactID
                        AEOnSelected(New AEEventArgs("AEPickerLookupContact item selected."))
                    End If
                End If
            End If
            End Using
        End If
    End Sub

    Private Sub ClearContact()
        ' The popup is closed first so the list does not stay open over a cleared value.
        ClosePopup()
        ' AEOnRemoved is raised only when something was selected.
        If AEValue <> String.Empty Then
            ' Going through the AEValue setter sets EditValue to Nothing, which fires AEOnModified
            ' before AEOnRemoved.
            AEValue = String.Empty
            AEOnRemoved(New AEEventArgs("AEPickerLookupContact item cleared."))
        End If
    End Sub

    Private Sub AEPickerLookupContact_EditValueChanged(sender As Object, e As EventArgs) Handles Me.EditValueChanged
        If EditValueString() <> mstrLastContactID Then
            mstrLastContactID = EditValueString()
            AEOnModified(New AEEventArgs("AEPickerLookupContact modified."))
        End If
    End Sub

    'used by filter code to access list
    Public Function AEGetListItems() As List(Of clsGXContacts)
        Return DirectCast(Me.Properties.DataSource, List(Of clsGXContacts))
    End Function

    Private Sub AEPickerLookupContact_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        mstrLastContactValue = AEValue
    End Sub

    Private Sub AEPickerLookupContact_Leave(sender As Object, e As EventArgs) Handles Me.Leave
        ' If focus left with a new selection, for example a change from one supplier to another,
        ' that contact's full name becomes the last card string for this type; clearing the
        ' selection records nothing because no contact is found.
        If AEValue <> mstrLastContactValue Then
            Dim objContact As clsGXContacts = AEGetContact()
            If Not objContact Is Nothing Then
                mgrGXContacts.SetLastCardString(mintContactType, objContact.FullName)
            End If
        End If
    End Sub
End Class
