''' <summary>
''' Dialog that renumbers one account. The caller must use the overload that takes the account, so
''' the account is stored before the shared setup reads it. Each edit of the new-number box is
''' validated and parsed into mintNewAccountNumber, and OK is enabled only for a valid number that
''' differs from the current one. Closing with OK renumbers a freshly fetched copy of the account,
''' and a failure keeps the dialog open.
''' </summary>
Friend Class frmAccountRenumber
    Inherits frmBase
    Implements IAEForm

#Region "Members"
    Private mobjAccountToRenumber As clsGXAccounts
    ''' <summary>
    ''' Filled as the output argument of IsTextValidAccountNumber on each text change, then read by
    ''' the closing handler.
    ''' </summary>
    Private mintNewAccountNumber As Integer
#End Region

#Region "Interface"
    ''' <summary>
    ''' The account is stored first because SetControls dereferences it during setup.
    ''' </summary>
    Public Overloads Function InitializeForm(ByVal objAccountToRenumber As clsGXAccounts) As Boolean
        mobjAccountToRenumber = objAccountToRenumber
        Return InitializeForm()
    End Function


    Public Overloads Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try

            AESetupBase(Me)

            Call SetGuiStrings()
            Call SetControls()

        Catch ex As Exception
            ' A setup failure is recorded and reported as False rather than thrown to the caller.
            Call glbError.SetError(ex, -1092695134, Name, "", "")
            Return False
        End Try

        Return True
    End Function

#End Region

#Region "Private Methods"
    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(1075781244, "", "", "")
        Me.lblInstructions.Text = utlMsg.GetString(285602923, "", "", "")
        Me.lblRenumberFrom.Text = utlMsg.GetString(-1197726604, "", "", "")
        Me.lblRenumberTo.Text = utlMsg.GetString(336240359, "", "", "")

        Me.btnOk.Text = utlMsg.GetString(1882883125, "", "", "")
        Me.btnCancel.Text = utlMsg.GetString(-227292745, "", "", "")
    End Sub

    Private Sub SetControls()
        lblRenumberFromName.agxText = mobjAccountToRenumber.AccountString
        txtNewAccountNumber.agxSetType(agxTextBoxSpecial.menmSpecialTypes.AccountNumber)
        ' OK starts disabled until EnableOK accepts a number.
        btnOk.Enabled = False
    End Sub

#End Region

#Region "Event Methods"
    Private Sub frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' A close without an OK result skips renumbering entirely.
        If DialogResult <> DialogResult.OK Then Exit Sub

        Dim objAccountToRenumber As clsGXAccounts

        ' The account is re-fetched by ID, so the renumber acts on the manager's current record
        ' rather than on the instance passed in.
        objAccountToRenumber = mgrGXAccounts.GetAccount(mobjAccountToRenumber.AccountID)

        If Not mgrGXAccounts.RenumberAccount(objAccountToRenumber, mintNewAccountNumber) Then
            Call glbError.ShowError()
            ' Cancelling the close lets the user enter another number after the error is shown.
            e.Cancel = True
        End If

    End Sub


    ''' <summary>
    ''' Both buttons only close the form, and the closing handler decides by DialogResult whether to
    ''' renumber.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click, btnOk.Click
        Me.Close()
    End Sub

    Private Sub txtNewAccountNumber_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewAccountNumber.TextChanged
        Call EnableOK()
    End Sub
    Private Sub EnableOK()
        If mgrGXAccounts.IsTextValidAccountNumber(txtNewAccountNumber.Text, mintNewAccountNumber) Then

            ' For example, if the account is 1000 and the user types 1000, the entry is valid but
            ' unchanged, so OK stays disabled.
            If mintNewAccountNumber = mobjAccountToRenumber.AccountNumber Then
                btnOk.Enabled = False
            Else
                btnOk.Enabled = True
            End If
        Else
            btnOk.Enabled = False
        End If

    End Sub

#End Region

End Class
