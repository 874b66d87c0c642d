' A search box built on a DevExpress button edit: it shows a "search" prompt in English or French
' while empty, offers one glyph button that clears the text, and reports navigation keystrokes to
' its owner as AENavigate events. Every edit value change is passed on as AEModified. AESetup has
' to be called after construction to install the prompt and replace the buttons. AEValue gives the
' current text trimmed and lower-cased.
Imports DevExpress.XtraEditors.Controls


<System.ComponentModel.ToolboxItem(True)> _
Public Class AEGridFilter
    Inherits DevExpress.XtraEditors.ButtonEdit 'ClearableTextEdit

    Public Sub New()
        MyBase.New()

        InitializeComponent()

    End Sub

    'AEValue
    Public Property AEValue As String
        Get
            ' The getter trims and lower-cases, so a box showing "  Rose " reads back as "rose".
            ' The setter only trims, so a value set in upper case does not read back unchanged,
            ' and setting Nothing fails at value.Trim.
            Return LCase(Me.Text.Trim)
        End Get
        Set(value As String)
            Me.Text = value.Trim
        End Set
    End Property
    ' AESetup
    Public Function AESetup() As Boolean
        'Basic setup of the grid and other elements

        'Make overall settings to ensure strict conformity between all Qc elements
        Me.AESetCommonLookAndFeel()

        SetupControl()
        SetButtons()

        Return True

    End Function

    Private Sub SetupControl()
        'Setup needed properties

        Me.Properties.NullValuePrompt = IIf(AECulture.IsEnglish, "Search...", "Rechercher...")
        ' Together these two settings keep the prompt visible whenever the text is empty, even
        ' while the caret is in the box.
        Me.Properties.NullValuePromptShowForEmptyValue = True
        Me.Properties.ShowNullValuePromptWhenFocused = True

    End Sub

    Private Sub SetButtons()

        ' In the designer the buttons are left as they are. At run time any existing buttons are
        ' replaced by the single clear glyph, which is why every ButtonClick can simply clear the
        ' text.
        If Not Me.DesignMode Then
            Me.Properties.Buttons.Clear()
            Me.Properties.Buttons.Add(
                New EditorButton(ButtonPredefines.Glyph,
                                 "",
                                 -1,
                                 True,
                                 True,
                                 False,
                                 DevExpress.XtraEditors.ImageLocation.MiddleCenter,
                                 My.Resources.imgButtonClear))
            Me.Properties.Buttons(0).IsDefaultButton = False
        End If

    End Sub

    Public Event AEModified(ByVal sender As Object, e As System.EventArgs)
    Public Event AENavigate(ByVal sender As Object, e As AENavigateEventArgs)

    Private Sub AEGridFilter_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'Handles keyboard stroke events 

        Try

            Select Case e.KeyCode

                ' These keys reach the owner as AENavigate with their key code and are marked
                ' handled so the editor does not act on them. Keys.Next has the same value as
                ' PageDown.
                Case Windows.Forms.Keys.Return,
                     Windows.Forms.Keys.Down,
                     Windows.Forms.Keys.Up,
                     Windows.Forms.Keys.PageDown,
                     Windows.Forms.Keys.PageUp,
                     Windows.Forms.Keys.Next

                    RaiseEvent AENavigate(Me, New AENavigateEventArgs(e.KeyCode, "AEGridFilter navigate."))
                    e.Handled = True

                Case Windows.Forms.Keys.End,
                     Windows.Forms.Keys.Home

                    ' Modifiers must equal Control exactly, so Ctrl+End navigates, while plain End
                    ' or Ctrl+Shift+End is left to the editor's own caret handling.
                    If e.Modifiers = Windows.Forms.Keys.Control Then
                        RaiseEvent AENavigate(Me, New AENavigateEventArgs(e.KeyCode, "AEGridFilter navigate."))
                        e.Handled = True
                    End If

                Case Windows.Forms.Keys.Left,
                     Windows.Forms.Keys.Right

                    'Keep normal behaviour

                Case Windows.Forms.Keys.Delete

                    ' Delete empties the whole box rather than removing one character. This raises
                    ' EditValueChanged and therefore AEModified.
                    Me.Text = String.Empty
                    e.Handled = True

            End Select

        Catch

        End Try

    End Sub
    Private Sub AEGridFilter_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles Me.ButtonClick
        'Handles drop button click

        Me.Text = String.Empty

    End Sub

    Private Sub AEGridFilter_EditValueChanged(sender As Object, e As EventArgs) Handles Me.EditValueChanged

        RaiseEvent AEModified(Me, New AEEventArgs("AEMemorized modified."))

    End Sub


End Class
