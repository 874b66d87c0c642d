''' <summary>
''' Mono moves the focus for a left press before the pressed control takes the mouse capture. When that focus move
''' shows a modal form (a Leave's error box or selector), the button comes up in that form and the pressed control
''' then holds the capture with the button up, so the next click anywhere goes to it. Set once where the program
''' starts, this rule lets such a capture go once the press is handled (the thread is idle).
''' </summary>
Friend Class utlPressCapture
    Implements IMessageFilter

    Private Const mcintLButtonDown As Integer = &H201
    Private Const mcintLButtonUp As Integer = &H202

    Private Shared mobjRule As utlPressCapture
    Private mctlPressed As Control                        'the control of a left press whose button has not come up
    Private mctlTrapped As Control                        'a pressed control whose button came up in a modal form shown during its press

    ''' <summary>
    ''' Sets the rule for the program's thread; a second call does nothing.
    ''' </summary>
    Friend Shared Sub Start()
        If mobjRule IsNot Nothing Then Exit Sub
        mobjRule = New utlPressCapture
        Application.AddMessageFilter(mobjRule)
        AddHandler Application.Idle, AddressOf mobjRule.Release
    End Sub

    Private Function PreFilterMessage(ByRef m As Message) As Boolean Implements IMessageFilter.PreFilterMessage
        Select Case m.Msg
            Case mcintLButtonDown
                mctlPressed = Control.FromHandle(m.HWnd)
            Case mcintLButtonUp
                ' Within its press the control holds no capture yet: an up then, with a modal form other than its own
                ' shown, came while that form was up.
                If mctlPressed IsNot Nothing AndAlso Not mctlPressed.Capture AndAlso
                        Application.OpenForms.Cast(Of Form)().Any(Function(frm) frm.Modal AndAlso frm.Visible AndAlso frm IsNot mctlPressed.FindForm()) Then
                    mctlTrapped = mctlPressed
                End If
                mctlPressed = Nothing
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Drops the capture of a trapped control once it holds it with the left button up.
    ''' </summary>
    Private Sub Release(ByVal sender As Object, ByVal e As EventArgs)
        If mctlTrapped Is Nothing OrElse Not mctlTrapped.Capture OrElse (Control.MouseButtons And MouseButtons.Left) <> 0 Then Exit Sub
        mctlTrapped.Capture = False
        mctlTrapped = Nothing
    End Sub

End Class
