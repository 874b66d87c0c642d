''' <summary>
''' Opens a screen the way its caller does (ShowDialog), runs the test's steps once it shows, and
''' closes it if the steps left it open, so no modal window stays behind; queues a message as the
''' display does, for a modal loop to take.
''' </summary>
Friend Module ModalDialog

    Friend Function ShowAndClose(ByVal frm As Form, ByVal fncShowDialog As Func(Of DialogResult), ByVal subOnShown As Action) As DialogResult
        Dim exFailed As Exception = Nothing
        AddHandler frm.Shown, Sub(sender, e)
                                  Try
                                      subOnShown()
                                  Catch ex As Exception
                                      exFailed = ex
                                  End Try
                                  If frm.DialogResult = DialogResult.None Then frm.Close()
                              End Sub
        Dim dlgResult As DialogResult = fncShowDialog()
        If exFailed IsNot Nothing Then System.Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(exFailed).Throw()
        Return dlgResult
    End Function

    ''' <summary>A window message queued for the window as the display queues it (Mono's XplatUI).</summary>
    Friend Sub PostMessage(ByVal hWnd As IntPtr, ByVal intMsg As Integer, ByVal wParam As IntPtr)
        Dim tMsg As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.Msg")
        GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("PostMessage", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic, Nothing, {GetType(IntPtr), tMsg, GetType(IntPtr), GetType(IntPtr)}, Nothing).Invoke(Nothing, {hWnd, [Enum].ToObject(tMsg, intMsg), wParam, IntPtr.Zero})
    End Sub

    ''' <summary>
    ''' A left press (and with blnUp its button's up) given as the display gives it, to the window
    ''' holding Mono's pointer grab if any, then the message loop's idle once its queue is empty.
    ''' </summary>
    Friend Sub Click(ByVal hWnd As IntPtr, ByVal blnUp As Boolean)
        Dim arrGrab As Object() = {IntPtr.Zero, False, Rectangle.Empty}
        GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("GrabInfo", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).Invoke(Nothing, arrGrab)
        If CType(arrGrab(0), IntPtr) <> IntPtr.Zero Then hWnd = CType(arrGrab(0), IntPtr)
        PostMessage(hWnd, &H201, New IntPtr(1))     ' WM_LBUTTONDOWN with MK_LBUTTON
        If blnUp Then PostMessage(hWnd, &H202, IntPtr.Zero)
        For i As Integer = 1 To 10 : Application.DoEvents() : Threading.Thread.Sleep(20) : Next
        Application.RaiseIdle(EventArgs.Empty)
    End Sub

End Module

''' <summary>
''' Answers every modal form of type T that opens while it lives (a program message box,
''' frmMessageAutoSize, or another dialog a screen opens itself), counting them, so the
''' screen's confirmations, errors and dialogs close themselves.
''' </summary>
Friend Class FormAnswer(Of T As Form)
    Implements IDisposable

    Private WithEvents mtmrAnswer As New Timer With {.Interval = 50}
    Private ReadOnly msubAnswer As Action(Of T)
    Friend Property Count As Integer

    Friend Sub New(ByVal subAnswer As Action(Of T))
        msubAnswer = subAnswer
        mtmrAnswer.Start()
    End Sub

    Private Sub mtmrAnswer_Tick(sender As Object, e As EventArgs) Handles mtmrAnswer.Tick
        For Each frm As T In Application.OpenForms.OfType(Of T)().ToList()
            If frm.Visible AndAlso frm.Modal AndAlso frm.DialogResult = DialogResult.None Then
                Count += 1
                msubAnswer(frm)
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mtmrAnswer.Dispose()
    End Sub

End Class

''' <summary>
''' Answers the program's message boxes with enmAnswer.
''' </summary>
Friend Class MessageAnswer
    Inherits FormAnswer(Of frmMessageAutoSize)

    Friend Sub New(ByVal enmAnswer As DialogResult)
        MyBase.New(Sub(frm) frm.DialogResult = enmAnswer)
    End Sub

End Class
