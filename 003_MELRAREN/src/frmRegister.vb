''' <summary>
''' Activation by serial number: the request goes to the licence web service, and only its
''' answer activates. "Activate by phone" closes with Retry so that glbController.HpActivate
''' opens frmRegisterPhone instead.
''' </summary>
Friend Class frmRegister
    Inherits frmBase
    Implements IAEForm

#Region "Interface"

    ''' <summary>
    ''' Runs base setup, captions and stored defaults first, then EnableCheck, so Activate starts
    ''' enabled only if the prefilled email and serial both have text. The serial box is not
    ''' prefilled here, so it normally starts empty. Always returns True.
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
        Me.lblDescription.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblDescriptionOnline)
        Me.lblSerialNum.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblSerialNum)
        Me.lblSerialNumberHelp.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblSerialNumberHelp)
        Me.lblEmail.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblEmail)
        Me.lblUserType.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblUserType)
        Me.chkPayroll.Text = utlMsg.GetString(utlMsgBase.frmRegister.chkPayroll)
        Me.lnkActivateByPhone.Text = utlMsg.GetString(utlMsgBase.frmRegister.lnkActivateByPhone)
        Me.btnActivate.Text = utlMsg.GetString(utlMsgBase.frmRegister.btnActivate)
        Me.btnCancel.Text = utlMsg.GetString(utlMsgBase.Common.ButtonCancel)
    End Sub

    Private Sub SetDefaults()
        Dim objActivation As clsActivation = mgrGXActivation.Activation

        cboUserType.Items.Add(mgrGXStatic.StText(genmIStatic.ActivationMode, mgrGXStatic.genmActivationMode.ActivatedClientMode))
        cboUserType.Items.Add(mgrGXStatic.StText(genmIStatic.ActivationMode, mgrGXStatic.genmActivationMode.ActivatedAccountantMode))
        ' The list order matters: index 0 is client and index 1 is accountant, the same mapping
        ' SelectedMode reads back. Any stored mode other than accountant selects client.
        cboUserType.SelectedIndex = If(objActivation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedAccountantMode, 1, 0)

        txtEmail.Text = objActivation.EmailAddress
        chkPayroll.Checked = (mgrGXActivation.PayrollActivationMode = mgrGXStatic.genmPayrollActivationMode.Activated)

        ' The trial count belongs to the open file, so it is shown only while one is open.
        lblTransactionsRemaining.Visible = utlGXDatabase.IsConnected
        If utlGXDatabase.IsConnected Then
            lblTransactionsRemaining.Text = utlMsg.GetString(utlMsgBase.frmRegister.lblTransactionsRemaining, CStr(mgrGXActivation.TransactionsRemaining()))
        End If
    End Sub

    Private Sub EnableCheck()
        ' Trim makes whitespace-only input count as empty. For example, a serial of "   " keeps
        ' Activate disabled. The untrimmed text is still what gets sent on click.
        btnActivate.Enabled = txtSerialNumber.Text.Trim() <> String.Empty AndAlso txtEmail.Text.Trim() <> String.Empty
    End Sub

    Private Function SelectedMode() As mgrGXStatic.genmActivationMode
        ' Any index other than 1, including -1 for no selection, maps to client mode.
        If cboUserType.SelectedIndex = 1 Then Return mgrGXStatic.genmActivationMode.ActivatedAccountantMode
        Return mgrGXStatic.genmActivationMode.ActivatedClientMode
    End Function

#End Region

#Region "Event Methods"

    Private Sub btnActivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivate.Click
        ' The wait cursor is reset below only on failure. On success the form closes instead.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' Only a True result from Activate closes the form with OK. The typed text is passed as
        ' entered, without trimming.
        If mgrGXActivation.Activate(txtSerialNumber.Text, txtEmail.Text, SelectedMode(), chkPayroll.Checked) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' On failure the form stays open with its entries kept, so the user can correct them
            ' and try again.
            Windows.Forms.Cursor.Current = Cursors.Default
            glbError.ShowError()
        End If
    End Sub

    Private Sub lnkActivateByPhone_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lnkActivateByPhone.LinkClicked
        Me.DialogResult = DialogResult.Retry
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both boxes share this handler, so the button state is rechecked after every edit to either
    ''' one.
    ''' </summary>
    Private Sub txt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSerialNumber.TextChanged, txtEmail.TextChanged
        Call EnableCheck()
    End Sub

#End Region

End Class
