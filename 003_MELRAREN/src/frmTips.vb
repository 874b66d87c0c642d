''' <summary>
''' Shows one tip in a dialog and records whether that tip should keep appearing. The caller sets
''' the message parameters, then calls ShowDialog, which fetches the text with them, picks RTF or
''' plain display, and stores the tip number for the OK handler.
''' </summary>
Friend Class frmTips
    Inherits MELRAREN.frmBase

    Private miTipNo As utlMsgBase.Tips
    Private mstrParameter1 As String = ""
    Private mstrParameter2 As String = ""

    ''' <summary>
    ''' Set this before ShowDialog, because the text is fetched there; the value stays for later
    ''' calls on the same instance.
    ''' </summary>
    WriteOnly Property MsgParameter1() As String
        Set(ByVal value As String)
            mstrParameter1 = value
        End Set
    End Property

    WriteOnly Property MsgParameter2() As String
        Set(ByVal value As String)
            mstrParameter2 = value
        End Set
    End Property

    Public Overloads Sub ShowDialog(ByVal iTipNo As utlMsgBase.Tips)
        ShowDialog(iTipNo, False)
    End Sub
    Public Overloads Function ShowDialog(ByVal iTipNo As utlMsgBase.Tips, ByVal bShowCancel As Boolean) As DialogResult

        Dim strMsg as string = mgrGXTip.GetTipText(iTipNo, mstrParameter1, mstrParameter2)

        ' Text beginning with "{" is loaded as RTF; anything else is shown as plain text.
        If strMsg.StartsWith("{") Then
            rtbTip.Rtf = strMsg
        Else
            rtbTip.Text = strMsg
        End If
        miTipNo = iTipNo

        If bShowCancel Then
            btnCancel.Visible = True
        Else
            btnCancel.Visible = False
            ' With Cancel hidden, OK moves into its place so no gap is left.
            btnOk.Left = btnCancel.Left
        End If

        Return MyBase.ShowDialog()
    End Function

    Private Sub Tips_Load(ByVal Sender As Object, ByVal e As EventArgs) _
    Handles MyBase.Load

        ' The shared icon is applied only when the form already has one.
        If Me.Icon IsNot Nothing Then Me.Icon = utlForm.icoIcon

    End Sub

    ''' <summary>
    ''' Saves the opposite of the check box as the show flag for the tip number kept by ShowDialog;
    ''' Cancel skips this.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) _
    Handles btnOk.Click

        'Turn off or on the "Show Tip" check box
        mgrGXTip.SetTipShow(Not chkDontShow.Checked, miTipNo)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        'Remove the form from the screen
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) _
    Handles btnCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

        'Remove the form from the screen
        Me.Close()

    End Sub
    Private Sub Tips_Activated(ByVal Sender As Object, ByVal e As EventArgs) _
    Handles MyBase.Activated

        btnOk.Focus()

    End Sub
    Private Sub FillFrenchCaptions(ByVal Sender As Object, ByVal e As EventArgs) _
    Handles MyBase.Load

        ' Also handles Load, next to Tips_Load, and gives non-English sessions French captions.
        If prxLanguage.IsEnglish = False Then
            Me.Text = "Conseil pratique"
            btnCancel.Text = "A&nnuler"
            chkDontShow.Text = "Ne pas afficher de nouveau"
            btnOk.Text = "&OK"
            lblTitle.Text = "Trucs et astuces"

        End If
    End Sub

End Class
