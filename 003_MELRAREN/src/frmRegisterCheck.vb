''' <summary>
''' Dialog that checks whether an email address has a service plan. Setup prefills the address from
''' stored activation data when there is any. Typing enables OK only for non-blank text. Closing
''' with OK runs HasServicePlan under a wait cursor. A failed check shows the error and cancels the
''' close, and a passed check stores the address for later checks.
''' </summary>
Friend Class frmRegisterCheck
    Inherits frmBase
    Implements IAEForm

#Region "Members"
    Private mblnInitializing As Boolean
#End Region

#Region "Interface"
    Public Overloads Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        mblnInitializing = True

        Call AESetupBase(Me)
        ' Enter moves focus to the next control instead of needing Tab.
        utlForm.SetTabOnEnter(Me)
        Call SetCaptions()
        Call SetDefaults()

        mblnInitializing = False
        Return True
    End Function

#End Region

#Region "Private Methods"
    Private Sub SetCaptions()
        Me.Text = utlMsg.GetString(-1518584164, "", "", "")
        Me.lblDescription.Text = utlMsg.GetString(1907925382, "", "", "")
        Me.lblEmail.Text = utlMsg.GetString(92584880, "", "", "")


        Me.btnOk.Text = utlMsg.GetString(1882883125, "", "", "")
        Me.btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
    End Sub

    Private Sub SetDefaults()
        Dim objActivation As clsActivation

        objActivation = mgrGXActivation.Activation
        If objActivation IsNot Nothing Then
            ' With no activation record, the box stays at its designer default.
            txtEmail.agxText = objActivation.EmailAddress
        End If

    End Sub

    Private Sub EnableCheck()
        ' Whitespace-only input counts as empty, so "   " keeps OK disabled.
        If txtEmail.Text.Trim() = String.Empty Then
            btnOk.Enabled = False
        Else
            btnOk.Enabled = True
        End If
    End Sub
#End Region

#Region "Event Methods"

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Select Case DialogResult
            Case DialogResult.OK
                Windows.Forms.Cursor.Current = Cursors.WaitCursor
                If Not mgrGXActivation.HasServicePlan(txtEmail.agxText) Then
                    ' The close is cancelled so the user can correct the address and retry.
                    e.Cancel = True
                    Call glbError.ShowError()
                    Exit Sub
                Else
                    ' Remember the email address for future checks.
                    mgrGXActivation.UpdateEmailAddress(txtEmail.agxText)
                End If
                DialogResult = DialogResult.OK
        End Select
    End Sub


    Private Sub ctxtEmail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmail.TextChanged
        Call EnableCheck()
    End Sub

#End Region
End Class
