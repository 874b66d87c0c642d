''' <summary>
''' Dialog that edits the accountant notes held in the system settings. InitializeForm loads the
''' saved notes and the captions. When the dialog closes with an OK result, the edited text is saved
''' through mgrGXSystemSettings, and a failed save shows the error and keeps the dialog open.
''' </summary>
Friend Class frmGXAccountantNotes : Inherits frmBase : Implements IAEForm

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            AESetupBase(Me)

            ' The length limit is set before the saved notes are loaded into the box.
            txtAccountantNotes.agxMaxLength = 32767

            txtAccountantNotes.Size = New System.Drawing.Size(447, 229)

            txtAccountantNotes.agxText = mgrGXSystemSettings.Settings.AccountantNotes

            Call SetGuiStrings()

        Catch ex As Exception
            Call glbError.SetError(ex, -1092695134, Me.Name, "", "")
            Return False

        End Try

        Return True

    End Function

    Private Sub SetGuiStrings()
        Text = utlMsg.GetString(-168157382, "", "", "")
        btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
        btnOk.Text = utlMsg.GetString(1882883125, "", "", "")
    End Sub

    Private Sub frmChangeMemorized_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            Dim clsExisting As clsGXSystemSettings = mgrGXSystemSettings.Settings.Clone
            clsExisting.AccountantNotes = txtAccountantNotes.agxText

            If Not mgrGXSystemSettings.UpdateSystemSettings(clsExisting) Then
                Call glbError.ShowError()
                ' Cancelling the close keeps the unsaved text on screen.
                e.Cancel = True
            End If

        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnCancel.Click, btnOk.Click
        Me.Close()
    End Sub
End Class
