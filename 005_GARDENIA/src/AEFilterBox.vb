Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Diagnostics.CodeAnalysis
Imports DevExpress.Utils

<ToolboxItem(True)> _
    Public Class AEFilterBox
    Inherits ButtonEdit

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ' Property     : AEValue
    ' Description  : Returns the trimmed & converted version of the Text property in the control
    Public Property AEValue() As String
        Get
            ' Trimmed and lowercased for case-insensitive matching, e.g. "  Foo " reads as "foo".
            Return LCase(Me.Text.Trim)
        End Get

        Set(ByVal Value As String)
            ' Case is kept; only whitespace is trimmed. Value must not be Nothing.
            Me.Text = Value.Trim
        End Set
    End Property

    Public Function AESetup() As Boolean
        Me.AESetCommonLookAndFeel()
        SetButtons()
        Return True
    End Function

    ' Method       : SetButtons
    ' Description  : This routine sets the required buttons in the control
    ' Parameters   : none
    ' Returns      : none
    Private Sub SetButtons()

        ' Leaves design-time buttons alone.
        If Me.DesignMode Then
            Exit Sub
        End If

        With Me
            ' Removes the default buttons, so the clear glyph is the only button.
            .Properties.Buttons.Clear()
            .Properties.Buttons.Add(New EditorButton(ButtonPredefines.Glyph, "", -1, True, True, _
                 False, ImageLocation.MiddleCenter, My.Resources.imgButtonClear))
            .Properties.Buttons.Item(0).IsDefaultButton = False
        End With

    End Sub

    ' Method       : AEFilterBox_KeyDown
    ' Description  : If the "Delete" key pressed then delete all filter
    ' Parameters   : *sender -> object
    '                *e      -> KeyEventArgs
    ' Returns      : nothing
    Private Sub AEFilterBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Delete wipes the whole filter, not just the character at the caret.
        If e.KeyCode = Keys.Delete Then
            Me.Text = String.Empty
        End If
    End Sub

    ' Method       : AEFilterBox_ButtonClick
    ' Description  : This routine clears the text in the filter box control when the button "Clear" is clicked
    ' Parameters   : *         -> object
    '                *e        -> ButtonPressedEventArgs
    ' Returns      : nothing
    Private Sub AEFilterBox_ButtonClick(ByVal sender As Object, ByVal e As ButtonPressedEventArgs) Handles Me.ButtonClick
        ' Only the clear button exists, so any click empties the filter.
        Me.Text = String.Empty
    End Sub

End Class
