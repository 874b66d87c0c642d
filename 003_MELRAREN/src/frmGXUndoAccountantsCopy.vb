Option Strict On
Option Explicit On
Option Infer Off

Friend Class frmGXUndoAccountantsCopy
    Implements IAEForm

#Region "Form Initialization"
    ''' <summary>
    ''' Returns False after storing the exception in glbError.
    ''' </summary>
    Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            'We always need to setup the client
            AESetupBase(Me)
            Call SetCaptions()

        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    Private Sub SetCaptions()
        Me.Text = utlMsg.GetString(-391280821) 'Undo Accountants' Copy
        Me.btnOk.Text = utlMsg.GetString(-1767013705) 'OK
        Me.btnCancel.Text = utlMsg.GetString(268258601) 'Cancel

        ' The date is read once here; the label will not update if settings change while the
        ' dialog is open.
        Dim DividerDate As Date = mgrGXSystemSettings.Settings().DividerDate
        'This procedure will remove the restrictions on your file that prevent you from working on transactions dated on or before |PARAM|.
        lblDescription.Text = utlMsg.GetString(763137731, DividerDate.ToShortDateString)
    End Sub
#End Region

#Region "Button Handlers"
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If utlMsg.ShowConfirmation(utlMsg.GetString(1100949216)) = DialogResult.Yes Then 'Are you sure you want to undo accountant's copy?
            If Not UndoAccountantCopy() Then
                glbError.ShowError()
            End If
        End If
        ' The dialog closes in every case: after success, after a failure has been shown, or when
        ' the user answers No.
        Me.Close()
    End Sub

    Private Sub btnCancel_agxClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

    Private Function UndoAccountantCopy() As Boolean
        Dim mgr As New mgrGXSyncUtils()

        If Not mgr.UndoAccountantsCopy() Then
            Return False
        Else
            utlMsg.ShowMessage(1638742110)
            ' Broadcast only after the undo succeeds, so other screens reload settings such as the
            ' cut-off date.
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iPreferencesChanged)
            Return True
        End If
    End Function

End Class
