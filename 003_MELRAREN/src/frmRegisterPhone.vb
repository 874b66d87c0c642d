''' <summary>
''' Activation by phone: the user reads this machine's registration number to support and types
''' the activation number given back. The numbers are checked by the licence web service, not
''' here. "Activate online" closes with Retry so that glbController.HpActivate opens frmRegister.
''' </summary>
Friend Class frmRegisterPhone
    Inherits frmBase
    Implements IAEForm

#Region "Interface"

    ''' <summary>
    ''' Calls AESetupBase before the captions and defaults, and calls EnableCheck last, so Activate
    ''' starts off while the serial and activation boxes are still empty. The result is always True.
    ''' </summary>
    Public Overloads Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Call AESetupBase(Me)
        Call SetCaptions()
        Call SetDefaults()
        Call EnableCheck()

        Return True
    End Function

#End Region

#Region "Private Methods"

    Private Sub SetCaptions()
        Me.Text = utlMsg.GetString(utlMsgBase.frmRegister.Title)
        Me.lblDescription.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblDescriptionCall)
        Me.lblRegistrationNum.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblRegistrationNum)
        Me.lblSerialNum.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblSerialNum)
        Me.lblActivationNum.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblActivationNum)
        Me.lblUserType.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblUserType)
        Me.chkPayroll.Text = utlMsg.GetString(utlMsgBase.frmRegister.chkPayroll)
        Me.lnkActivateOnline.Text = utlMsg.GetString(utlMsgBase.frmRegister.lnkActivateOnline)
        Me.btnActivate.Text = utlMsg.GetString(utlMsgBase.frmRegister.btnActivate)
        Me.btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel)
    End Sub

    Private Sub SetDefaults()
        Dim objActivation As clsActivation = mgrGXActivation.Activation

        cboUserType.Items.Add(mgrGXStatic.StText(genmIStatic.ActivationMode, mgrGXStatic.genmActivationMode.ActivatedClientMode))
        cboUserType.Items.Add(mgrGXStatic.StText(genmIStatic.ActivationMode, mgrGXStatic.genmActivationMode.ActivatedAccountantMode))
        ' Index 1 is the accountant item, so this relies on the add order above. Any stored mode
        ' other than accountant shows the client item, and SelectedMode reverses the same mapping.
        cboUserType.SelectedIndex = If(objActivation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedAccountantMode, 1, 0)

        txtRegistrationNumber.Text = mgrGXActivation.RegistrationNumber
        chkPayroll.Checked = (mgrGXActivation.PayrollActivationMode = mgrGXStatic.genmPayrollActivationMode.Activated)
    End Sub

    Private Sub EnableCheck()
        ' Trimming means a box holding only spaces still counts as empty. Both boxes must have
        ' text before activation is allowed.
        btnActivate.Enabled = txtSerialNumber.Text.Trim() <> String.Empty AndAlso txtActivationNumber.Text.Trim() <> String.Empty
    End Sub

    Private Function SelectedMode() As mgrGXStatic.genmActivationMode
        ' With no selection (index -1) or index 0, the result is client mode.
        If cboUserType.SelectedIndex = 1 Then Return mgrGXStatic.genmActivationMode.ActivatedAccountantMode
        Return mgrGXStatic.genmActivationMode.ActivatedClientMode
    End Function

#End Region

#Region "Event Methods"

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        ' The wait cursor is reset only on failure, before the error is shown. On success the form
        ' closes with OK.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The email address is taken from the current activation record, because this form has no
        ' field for it.
        If mgrGXActivation.Activate(txtSerialNumber.Text, mgrGXActivation.Activation.EmailAddress, SelectedMode(), chkPayroll.Checked, txtActivationNumber.Text) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            Windows.Forms.Cursor.Current = Cursors.Default
            glbError.ShowError()
        End If
    End Sub

    Private Sub lnkActivateOnline_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkActivateOnline.LinkClicked
        Me.DialogResult = DialogResult.Retry
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both boxes share this handler, so the Activate button is rechecked on every keystroke in
    ''' either one.
    ''' </summary>
    Private Sub txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSerialNumber.TextChanged, txtActivationNumber.TextChanged
        Call EnableCheck()
    End Sub

#End Region

End Class
