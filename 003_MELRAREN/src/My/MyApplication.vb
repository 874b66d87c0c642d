Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

    ' The following events are available for MyApplication:
    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application and the application is already active. 
    ' NetworkAvailabilityChanged: Raised when the network connection is connected or disconnected.

    Partial Friend Class MyApplication

        Private Sub MyApplication_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup

            ' Turns off the InvalidOperationException raised under the debugger when a control is
            ' touched from a thread other than the one that created it.
            Control.CheckForIllegalCrossThreadCalls = False
            ' A press whose focus move shows a modal form leaves no capture behind (utlPressCapture).
            Global.MELRAREN.utlPressCapture.Start()

            ' Index 0 is the program path, so only a first real argument counts; any further
            ' arguments are ignored.
            If Environment.GetCommandLineArgs.Length > 1 Then
                Select Case Environment.GetCommandLineArgs(1)
                    Case "/automation"
                        Global.MELRAREN.glbSettings.Automation = True
                    ' Any first argument other than the exact switch is taken as a data path.
                    Case Else
                        'pass path to SetPaths procedure of proxy objects
                        Global.MELRAREN.prxFinance.SetPaths(Environment.GetCommandLineArgs(1))
                End Select
            End If

            'check if language is set
            If Global.MELRAREN.glbCulture.SetLanguage() = False Then
                'not set - call frmLanguage dialog to show user a list of languages
                Dim frmLanguageOBJ As New Global.MELRAREN.frmLanguage
                frmLanguageOBJ.InitializeForm()
                ' Closing the dialog any way but OK cancels startup, so the main menu never opens
                ' without a language.
                If frmLanguageOBJ.ShowDialog = DialogResult.OK Then
                    'set language
                    If Global.MELRAREN.glbCulture.SetLanguage() = False Then
                        'not good - something went wrong
                        MsgBox("Error setting language.")
                        e.Cancel = True
                    End If
                Else
                    'cancel startup
                    e.Cancel = True
                End If
            End If

        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As UnhandledExceptionEventArgs) Handles Me.UnhandledException
            'error handler will only pick it up once so prevent duplicate error logging
            If e.Exception.Message = "Object reference not set to an instance of an object." _
                    And e.Exception.InnerException Is Nothing _
                    And e.Exception.Source Is Nothing _
                    And e.Exception.StackTrace Is Nothing Then

                'Don't log this error 
            Else
                'log it
                Global.MELRAREN.glbError.SetError(e.Exception, -1, "", "", "")
                Global.MELRAREN.glbError.ShowError()
                ' Ends the application once the error is shown; the skipped case leaves this flag
                ' untouched.
                e.ExitApplication = True
            End If
        End Sub
    End Class
End Namespace
