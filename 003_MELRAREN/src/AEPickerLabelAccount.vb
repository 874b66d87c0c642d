''' <summary>
''' Label-style picker holding one account ID: the select button opens an account search limited to
''' the configured search type, and the clear button empties the value. Every change goes through
''' the AEValue setter, which raises the modified event, shows the account string and toggles the
''' clear button. AESetup must supply a search type before selection works, while AESetupReadOnly
''' sets up the control without buttons.
''' </summary>
Friend Class AEPickerLabelAccount
    Inherits GARDENIA.AEPickerLabel
    Implements GARDENIA.IAEValueControlString


    ''' <summary>
    ''' None (zero) makes SelectAccount refuse to run until AESetup sets a type.
    ''' </summary>
    Private mintAccountSearchType As genmAccountSearchType = genmAccountSearchType.None
    Private mstrAccountID As String = String.Empty


    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property AEValue As String Implements GARDENIA.IAEValueControlString.AEValue
        Get
            Return mstrAccountID
        End Get
        Set(value As String)
            ' Assigning the current value does nothing, so repeats raise no modified event.
            If mstrAccountID <> value Then
                mstrAccountID = value
                AEOnModified(New GARDENIA.AEEventArgs("AEPickerLabelAccount modified."))
                If mstrAccountID = String.Empty Then
                    Me.Text = String.Empty
                Else
                    ' The label shows the account string of the account looked up from the manager
                    ' by ID.
                    Me.Text = AEGetAccount.AccountString
                End If
                Enable()
            End If
        End Set
    End Property

    Public Function AESetup(intValidAccountType As genmAccountSearchType, Optional blnClearButton As Boolean = False) As Boolean
        mintAccountSearchType = intValidAccountType
        SetupControl(My.Resources.Resources.imgButtonAccount, blnClearButton)
        Enable()
        Return True
    End Function

    Public Function AESetupReadOnly() As Boolean
        SetupControlNoButtons()
        Return True
    End Function

    Public Function AEGetAccount() As clsGXAccounts
        Return mgrGXAccounts.GetAccount(mstrAccountID)
    End Function

    Public Overrides Sub AEShowPicker()
        ' select an account
        If mbtnSelect IsNot Nothing Then
            ' Picking depends on having a select button, so a control without one never opens the
            ' search.
            SelectAccount()
        End If
    End Sub

    Public Overrides Sub AEClear()
        ClearAccount()
    End Sub

    ''' <summary>
    ''' Any button other than select is treated as clear.
    ''' </summary>
    Private Sub AEPickerLabelAccount_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles MyBase.ButtonClick
        ' which button
        If e.Button Is mbtnSelect Then
            ' seletc
            SelectAccount()
        Else
            ' clear
            ClearAccount()
        End If
    End Sub

    ''' <summary>
    ''' Removed is raised even when the value was already empty, while modified fires only if the
    ''' value actually changed.
    ''' </summary>
    Private Sub ClearAccount()
        ' work
        AEValue = String.Empty

        ' event
        AEOnRemoved(New GARDENIA.AEEventArgs("AEPickerLabelAccount item removed."))
    End Sub

    ''' <summary>
    ''' An empty ID back from the search means nothing was chosen, and the value and events are left
    ''' untouched.
    ''' </summary>
    Private Sub SelectAccount()
        ' starts us of
        If mintAccountSearchType = 0 Then
            MsgBox("Account type not set.")
            Exit Sub
        End If

        ' get account ID
        Dim strID As String = utlControlCmn.SelectAccount(mintAccountSearchType)

        ' set if found
        If strID <> String.Empty Then

            ' set value
            AEValue = strID

            ' event
            AEOnSelected(New GARDENIA.AEEventArgs("AEPickerLabelAccount item selected."))
        End If
    End Sub

    Private Sub Enable()
        If mbtnClear IsNot Nothing Then mbtnClear.Enabled = (AEValue <> String.Empty)
    End Sub

End Class
