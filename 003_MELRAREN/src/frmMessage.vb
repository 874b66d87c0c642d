''' <summary>
''' Modal message dialog. Callers set the text, add buttons and an optional link, show it, then call
''' AEFireLink.
''' </summary>
Friend Class frmMessage
    Inherits frmBaseDevX

    ''' <summary>
    ''' Track the tab order so that we can set the form.showdialog() return to that tab order value
    ''' </summary>
    ''' <remarks></remarks>
    Private mintTabOrder As Int32 = 0

    ''' <summary>
    ''' Is the form sizing, i.e. the initial sizing checking the visible and width of the buttons (finding
    ''' if there is a cancel and then enabling the cancel button on the toolbar also calling adjust buttons)
    ''' </summary>
    ''' <remarks></remarks>
    Private mblnSizing As Boolean = False

    Private mblnHasLink As Boolean = False

    Private mblnFireLink As Boolean = False

    Private mintLinkLaunch As mgrGXObserver.enmObserverLaunch

    ''' <summary>
    ''' Takes the text only when an error is pending; otherwise the label keeps what it had.
    ''' </summary>
    Public Sub AESetupFromError()


        If glbError.HasError Then
            lblMessage.Text = glbError.ErrorMessage

            'Clear so that the error is not shown more than once
            glbError.ClearError()
        End If

    End Sub

    Public Sub AESetup(ByVal strMessage As String)

        lblMessage.Text = strMessage

    End Sub

    Public Sub AEAddButtonOK()

        AEAddButton(utlMsgBase.Common.ButtonOK, DialogResult.OK)

    End Sub

    Public Sub AEAddButtonCancel()

        AEAddButton(utlMsgBase.Common.ButtonCancel, DialogResult.Cancel)

    End Sub

    ''' <summary>
    ''' Buttons appear left to right in call order, which is also their tab order.
    ''' </summary>
    Public Sub AEAddButton(ByVal intButton As utlMsgBase.Common, ByVal intResult As DialogResult)

        Dim btn As New GARDENIA.AEButtonSpecial

        btn.Appearance.ForeColor = Color.Black
        btn.Appearance.Options.UseForeColor = True

        btn.DialogResult = intResult
        btn.Size = New Size(75, 23)

        'add the tab index to the button
        btn.TabIndex = mintTabOrder

        btn.Text = utlMsg.GetString(intButton, "", "", "")


        flwButtons.Controls.Add(btn)

        ' increment the tab order
        mintTabOrder += 1

        ' Recentres after every add; Shown centres again once the panel has its final width.
        Call AdjustButtons()


        ' Enter triggers an OK or Yes button and Escape a Cancel or No button; a later button of
        ' the same kind replaces the earlier one.
        Select Case intResult
            Case DialogResult.OK, DialogResult.Yes
                Me.AcceptButton = btn
            Case DialogResult.Cancel, DialogResult.No
                Me.CancelButton = btn
        End Select

    End Sub

    Public Sub AEAddLink(ByVal strLinkText As String, _
                         ByVal intLaunchScreen As mgrGXObserver.enmObserverLaunch)

        lnkLaunch.Text = strLinkText
        lnkLaunch.Visible = True
        mblnHasLink = True
        mintLinkLaunch = intLaunchScreen

    End Sub

    Private Sub frmMessage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The caption below replaces any caption set before showing.
        Call AESetupBase(Me)

        'default window caption
        Me.Text = utlMsg.GetString(501520436, "", "", "")

    End Sub

    Private Sub frmMessage_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        AdjustButtons()

        'ensure correct Y location
        lnkLaunch.Location = New Point(lnkLaunch.Location.X, lblMessage.Location.Y + lblMessage.Height + 5)

        ' Extra room for the link row; e.g. label 33 and panel 30 give 173 with a link, 133
        ' without.
        If mblnHasLink Then
            Me.Size = New Size(Me.Width, 110 + flwButtons.Height + lblMessage.Height)
        Else
            Me.Size = New Size(Me.Width, 70 + flwButtons.Height + lblMessage.Height)
        End If

    End Sub

    ''' <summary>
    ''' Centres by left padding of half the free width; e.g. two 75-wide buttons with 3 px margins
    ''' in a 364 panel: (364 - 162) / 2 = 101.
    ''' </summary>
    Private Sub AdjustButtons()
        'flwButtons width does not need adjusting; always set to windows width
        Dim intButtons As Int32 = 0

        'length of buttons in the flow layout panel
        For Each ctl As Control In flwButtons.Controls
            intButtons += (ctl.Width + ctl.Margin.Left) + ctl.Margin.Right
        Next

        'space to centre the buttons
        intButtons = CType(flwButtons.Width - intButtons, Int32) / 2

        'use padding of depth of intButtons to centre the buttons
        flwButtons.Padding = New Padding(intButtons, 0, 0, 0)

    End Sub

    Private Sub lblMessage_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMessage.TextChanged

        ' Setting Text here raises TextChanged again; the guard stops endless recursion. Each
        ' assignment doubles every ampersand, so pass unescaped text.
        Static blnSizing As Boolean = False
        If blnSizing Then Exit Sub

        blnSizing = True
        ' Doubled ampersands show literally instead of as mnemonic underlines.
        lblMessage.Text = lblMessage.Text.Replace("&", "&&")
        blnSizing = False


    End Sub

    Private Sub lnkLaunch_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLaunch.LinkClicked

        ' The launch waits for AEFireLink; closing this way leaves DialogResult as Cancel.
        mblnFireLink = True
        Me.Close()

    End Sub

    Public Sub AEFireLink()

        If mblnFireLink Then
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iLaunchScreen, mintLinkLaunch)
        End If

    End Sub

End Class
