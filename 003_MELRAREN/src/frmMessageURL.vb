' A message dialog with a text, a link label that opens a help topic, a "don't show this" check
' box and a centred row of buttons. AESetup fills the label and link and adds the OK button before
' the form is shown. On Shown the buttons are centred again, the link is placed under the message
' and the height is fitted to the message and button row.
Option Compare Binary
Option Explicit On
Option Strict On

Partial Friend Class frmMessageURL
    Inherits frmBaseDevX

	' Reference variables
    Private mintTabOrder As Integer = 0
    Private mblnFireLink As Boolean = False

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

    End Sub

    Public Sub AESetup(strMessage As String, strLinkText As String)
        lblMessage.Text = strMessage
        lnkLaunch.Text = strLinkText
        lnkLaunch.Visible = True

        AEAddButton(utlMsgBase.Common.ButtonOK, DialogResult.OK)
        Me.chkDontShowThis.Text = utlMsg.GetString(-1711427925)
    End Sub

    Private Sub AEAddButton(intButton As utlMsgBase.Common, intResult As System.Windows.Forms.DialogResult)
        Dim cmdButton As New GARDENIA.AEButtonSpecial

        ' Setup button
        cmdButton.Appearance.ForeColor = Color.Black
        cmdButton.Appearance.Options.UseForeColor = True
        cmdButton.DialogResult = intResult
        cmdButton.Size = New System.Drawing.Size(75, 23)
        ' Each added button takes the next tab index, so tab order follows the order in which
        ' buttons are added.
        cmdButton.TabIndex = mintTabOrder
        cmdButton.Text = utlMsg.GetString(intButton)
        flwButtons.Controls.Add(cmdButton)
        mintTabOrder += 1

        ' Adjust button positions
        AdjustButtons()

        ' Setup ok/cancel buttons
        Select Case intResult
            ' OK or Yes makes Enter press this button, and Cancel or No makes Esc press it. Any
            ' other result sets neither.
            Case DialogResult.OK, DialogResult.Yes
                Me.AcceptButton = CType(cmdButton, IButtonControl)
            Case DialogResult.Cancel, DialogResult.No
                Me.CancelButton = CType(cmdButton, IButtonControl)
        End Select
    End Sub

    Private Sub frmMessage_Load(sender As Object, e As EventArgs) Handles Me.Load
        AESetupBase(Me)
        Me.Text = utlMsg.GetString(501520436)
    End Sub

    Private Sub frmMessage_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        AdjustButtons()
        lnkLaunch.Location = New Point(lnkLaunch.Location.X, lblMessage.Location.Y + lblMessage.Height + 5)
        Me.Size = New Size(Me.Width, 110 + flwButtons.Height + lblMessage.Height)
    End Sub

    Private Sub AdjustButtons()
        Dim intTotal As Integer = 0
        For Each ctlButton As Windows.Forms.Control In flwButtons.Controls
            intTotal += ctlButton.Width + ctlButton.Margin.Left + ctlButton.Margin.Right
        Next
        ' The left padding is half the unused width, which centres the row. For example, a
        ' 300-wide panel with one 75-wide button and margins of 3 and 3 gives (300-81)/2 = 109.5,
        ' which CInt rounds to 110.
        intTotal = CInt((flwButtons.Width - intTotal) / 2)
        flwButtons.Padding = New Padding(intTotal, 0, 0, 0)
    End Sub

    Private Sub lblMessage_TextChanged(sender As Object, e As EventArgs) Handles lblMessage.TextChanged
        ' The static flag keeps the Text assignment below from re-entering this handler and
        ' doubling the ampersands a second time.
        Static blnFireEvent As Boolean = False

        If Not blnFireEvent Then
            blnFireEvent = True
            ' A doubled ampersand makes the label show a literal & instead of treating it as a
            ' mnemonic prefix.
            lblMessage.Text = lblMessage.Text.Replace("&", "&&")
            blnFireEvent = False
        End If
    End Sub


    Private Sub lnkLaunch_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkLaunch.LinkClicked
        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.PayrollRL1WorkChartB)
    End Sub
End Class
