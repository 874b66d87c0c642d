''' <summary>
''' Opens a screen the way its caller does (ShowDialog), runs the test's steps once it shows, and
''' closes it if the steps left it open, so no modal window stays behind.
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

End Module
