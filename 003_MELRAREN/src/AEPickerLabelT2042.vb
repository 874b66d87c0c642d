''' <summary>
''' Label-style picker holding one T2042 code ID, chosen from a code list form filtered by the
''' account type string from AESetup, or emptied with the clear button. All changes pass through the
''' AEValue setter, which raises the modified event, shows the code string and toggles the clear
''' button. An empty account type keeps the list from opening.
''' </summary>
Friend Class AEPickerLabelT2042
    Inherits GARDENIA.AEPickerLabel
    Implements GARDENIA.IAEValueControlString


    ''' <summary>
    ''' Empty until AESetup runs, and selection refuses to run while it stays empty.
    ''' </summary>
    Private mstrAccountType As String = String.Empty
    Private mstrT2042CodeID As String = String.Empty


    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property AEValue As String Implements GARDENIA.IAEValueControlString.AEValue
        Get
            Return mstrT2042CodeID
        End Get
        Set(value As String)
            ' Same-value assignments are ignored, so no modified event or lookup happens for them.
            If mstrT2042CodeID <> value Then
                mstrT2042CodeID = value
                AEOnModified(New GARDENIA.AEEventArgs("AEPickerLabelT2042Code modified."))
                If mstrT2042CodeID = String.Empty Then
                    Me.Text = String.Empty
                Else
                    Me.Text = AEGetT2042Code.CodeString
                End If
                Enable()
            End If
        End Set
    End Property

    Public Function AESetup(strAccountType As String, Optional blnClearButton As Boolean = False) As Boolean
        mstrAccountType = strAccountType
        ' Setup stores the account type first, then builds the buttons and syncs the clear button
        ' to the current value.
        SetupControl(My.Resources.Resources.imgButtonBinoculars, blnClearButton)
        Enable()
        Return True
    End Function

    Public Function AEGetT2042Code() As clsGXT2042Codes
        Return mgrGXT2042Codes.GetByKey(mstrT2042CodeID)
    End Function

    Public Overrides Sub AEShowPicker()
        ' select a code
        SelectT2042Code()
    End Sub

    Public Overrides Sub AEClear()
        ClearT2042Code()
    End Sub

    ''' <summary>
    ''' Any button other than select is handled as clear.
    ''' </summary>
    Private Sub AEPickerLabelT2042Code_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles MyBase.ButtonClick
        ' which button
        If e.Button Is mbtnSelect Then
            ' select
            SelectT2042Code()
        Else
            ' clear
            ClearT2042Code()
        End If
    End Sub

    Private Sub ClearT2042Code()
        ' work
        AEValue = String.Empty

        ' event
        AEOnRemoved(New GARDENIA.AEEventArgs("AEPickerLabelT2042Code item removed."))
    End Sub

    Private Sub SelectT2042Code()
        If mstrAccountType = String.Empty Then
            MsgBox("Account type not set.")
            Exit Sub
        End If

        ' The form receives the account type, and the Using block disposes it whether or not OK
        ' was pressed.
        Using T2042CodeDialogue As New frmT2042CodeList

            If T2042CodeDialogue.ShowDialog(mstrAccountType) = DialogResult.OK Then
                AEValue = T2042CodeDialogue.T2042Code.T2042CodeID

                ' event
                AEOnSelected(New GARDENIA.AEEventArgs("AEPickerLabelT2042Code item selected."))
            End If
        End Using
    End Sub

    Private Sub Enable()
        If mbtnClear IsNot Nothing Then mbtnClear.Enabled = (AEValue <> String.Empty)
    End Sub

End Class
