''' <summary>
''' Label-style picker holding one T1163 code ID, chosen from a code list form filtered by the
''' account type string given to AESetup, or emptied with the clear button. The AEValue setter
''' raises the modified event, shows the code string and toggles the clear button. An empty account
''' type stops the list from opening.
''' </summary>
Friend Class AEPickerLabelT1163
    Inherits GARDENIA.AEPickerLabel
    Implements GARDENIA.IAEValueControlString


    ''' <summary>
    ''' Passed to the code list form; it stays empty until AESetup runs, and while empty, selection
    ''' is blocked.
    ''' </summary>
    Private mstrAccountType As String = String.Empty
    Private mstrT1163CodeID As String = String.Empty


    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property AEValue As String Implements GARDENIA.IAEValueControlString.AEValue
        Get
            Return mstrT1163CodeID
        End Get
        Set(value As String)
            ' Repeats are ignored, so modified fires only on a change; an empty ID clears the
            ' label without a lookup.
            If mstrT1163CodeID <> value Then
                mstrT1163CodeID = value
                AEOnModified(New GARDENIA.AEEventArgs("AEPickerLabelT1163Code modified."))
                If mstrT1163CodeID = String.Empty Then
                    Me.Text = String.Empty
                Else
                    Me.Text = AEGetT1163Code.CodeString
                End If
                Enable()
            End If
        End Set
    End Property

    Public Function AESetup(strAccountType As String, Optional blnClearButton As Boolean = False) As Boolean
        mstrAccountType = strAccountType
        SetupControl(My.Resources.Resources.imgButtonBinoculars, blnClearButton)
        Enable()
        Return True
    End Function

    Public Function AEGetT1163Code() As clsGXT1163Codes
        Return mgrGXT1163Codes.GetByKey(mstrT1163CodeID)
    End Function

    ''' <summary>
    ''' Opens the list directly, with no check for a select button.
    ''' </summary>
    Public Overrides Sub AEShowPicker()
        ' select a code
        SelectT1163Code()
    End Sub

    Public Overrides Sub AEClear()
        ClearT1163Code()
    End Sub

    Private Sub AEPickerLabelT1163Code_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles MyBase.ButtonClick
        ' which button
        If e.Button Is mbtnSelect Then
            ' select
            SelectT1163Code()
        Else
            ' clear
            ClearT1163Code()
        End If
    End Sub

    ''' <summary>
    ''' Removed is raised even if the value was already empty.
    ''' </summary>
    Private Sub ClearT1163Code()
        ' work
        AEValue = String.Empty

        ' event
        AEOnRemoved(New GARDENIA.AEEventArgs("AEPickerLabelT1163Code item removed."))
    End Sub

    Private Sub SelectT1163Code()
        If mstrAccountType = String.Empty Then
            MsgBox("Account type not set.")
            Exit Sub
        End If

        ' Using disposes the form after either result; only OK changes the value and raises
        ' selected.
        Using T1163CodeDialogue As New frmT1163CodeList

        If T1163CodeDialogue.ShowDialog(mstrAccountType) = DialogResult.OK Then
            AEValue = T1163CodeDialogue.T1163Code.T1163CodeID

            ' event
            AEOnSelected(New GARDENIA.AEEventArgs("AEPickerLabelT1163Code item selected."))
        End If
        End Using
    End Sub

    Private Sub Enable()
        If mbtnClear IsNot Nothing Then mbtnClear.Enabled = (AEValue <> String.Empty)
    End Sub

End Class
