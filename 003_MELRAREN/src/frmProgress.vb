''' <summary>
''' Shows progress for long-running work. InitializeForm must run first: it sets up the base class,
''' then the captions, message, range and step, and leaves Close disabled. Callers then advance the
''' bar with UpdateProgress, change the text with SetMessage, and finish with UpdateProgressDone,
''' which fills the bar and enables Close.
''' </summary>
Friend Class frmProgress
    Inherits frmBase

#Region "Initialization"
    Public Function InitializeForm(ByVal intMsg As Integer, ByVal intMaximum As Int32, ByVal intStep As Int32) As Boolean

        Try
            'Setup base class - MUST BE FIRST
            AESetupBase(Me)

            'Set gui strings
            SetGuiStrings()

            'Set controls
            SetControls(intMsg, intMaximum, intStep)

            If Not True Then
                Return (False)
            End If

        Catch expException As Exception
            ' On any exception, the error is recorded in glbError and the form reports failure by
            ' returning False.
            glbError.SetError(expException, -1092695134, Me.Name, "", "")
            Return (False)
        End Try

        Return (True)

    End Function
    Private Sub SetGuiStrings()

        Me.Text = utlMsg.GetString(-1946059914, "", "", "")   '  Working...
        Me.btnClose.Text = utlMsg.GetString(-1300954716, "", "", "")   '  Close

    End Sub
    Private Sub SetControls(ByVal intMsg As Integer, ByVal intMaximum As Int32, ByVal intStep As Int32)
        Me.lblUserMessage.Text = utlMsg.GetString(intMsg, "", "", "")
        Me.prgProgress.Value = 0
        Me.prgProgress.agxMaximum = intMaximum
        Me.prgProgress.agxStep = intStep
        Me.btnClose.Enabled = False
    End Sub

#End Region

#Region "Progress"
    Public Sub SetMessage(ByVal strMsg As String)
        Me.lblUserMessage.Text = strMsg
        ' Refresh repaints at once, so the new text shows even while the caller's work holds up
        ' the message loop.
        Me.Refresh()

    End Sub
    Public Sub UpdateProgress()
        ' The bar wraps instead of overshooting: with maximum 100, step 30 and value 90, 120
        ' exceeds 100, so the value resets to 0 and the step lands on 30.
        If Me.prgProgress.agxValue + Me.prgProgress.agxStep > Me.prgProgress.agxMaximum Then
            Me.prgProgress.agxValue = 0
        End If
        Me.prgProgress.agxPerformStep()
        Me.Refresh()
    End Sub
    Public Sub UpdateProgressDone()
        Me.prgProgress.agxValue = Me.prgProgress.agxMaximum
        Me.btnClose.Enabled = True
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

End Class
