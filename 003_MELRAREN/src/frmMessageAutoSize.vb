Imports MELRAREN.utlMsg

''' <summary>
''' The program's modal message box (utlMsg.ShowMessage and ShowMessageCustom): the text beside its
''' icon, the form growing to fit it, and a row of buttons. Show returns the DialogResult of the
''' button chosen; ShowCustom returns the index of the custom button chosen, Nothing when the box
''' is closed without one. A help topic (Ceres link) adds a Help button that opens it and leaves the
''' box open.
''' </summary>
Friend Class frmMessageAutoSize
    Inherits frmBase

    Private menmButtons As MessageButtons = MessageButtons.OK
    Private menmIcon As MessageIcons = MessageIcons.None
    Private mintCeresLink As mgrGXStatic.genmCeresLinks = mgrGXStatic.genmCeresLinks.None
    ''' <summary>
    ''' Index of the custom button clicked (ShowCustom); Nothing until one is.
    ''' </summary>
    Private mintCustomChosen As Integer?

    Private Sub New(strText As String, strTitle As String, enmIcon As MessageIcons)
        InitializeComponent()

        Me.Text = strTitle
        lblMessage.Text = strText
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        tblButtons.GrowStyle = TableLayoutPanelGrowStyle.AddColumns

        SetIcon(enmIcon)
    End Sub

    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' YesNo and AbortRetryIgnore have no Cancel answer, so the title-bar Close button is
            ' disabled (CS_NOCLOSE) and a button must be chosen, as in frmMessageCheck.
            If menmButtons = MessageButtons.YesNo Or menmButtons = MessageButtons.AbortRetryIgnore Then
                cp.ClassStyle = cp.ClassStyle Or &H200
            End If
            Return cp
        End Get
    End Property

#Region " Show "

    Public Overloads Shared Function Show(strText As String,
                                          strTitle As String,
                                          enmButtons As MessageButtons,
                                          enmIcon As MessageIcons,
                                          strCustomOK As String,
                                          strCustomCancel As String,
                                          strCustomOther As String,
                                          intCeresLink As mgrGXStatic.genmCeresLinks) As DialogResult
        Using f As New frmMessageAutoSize(strText, strTitle, enmIcon)
            f.menmButtons = enmButtons
            f.mintCeresLink = intCeresLink
            f.AddButtons(enmButtons, strCustomOK, strCustomCancel, strCustomOther)
            Return f.ShowDialog
        End Using
    End Function

    Public Shared Function ShowCustom(strText As String, strTitle As String, enmIcon As MessageIcons, astrButtons As String()) As Integer?
        Using f As New frmMessageAutoSize(strText, strTitle, enmIcon)
            ' Closing without a button leaves no choice, so Close stays available.
            f.menmButtons = MessageButtons.CustomOKCustomCancel
            For i As Integer = 0 To astrButtons.Length - 1
                Dim btn As Button = f.AddButton(astrButtons(i), DialogResult.OK)
                btn.Tag = i
                AddHandler btn.Click, AddressOf f.CustomButton_Click
                If i = 0 Then f.AcceptButton = btn
            Next
            f.ShowDialog()
            Return f.mintCustomChosen
        End Using
    End Function

#End Region

#Region " Buttons "

    ''' <summary>
    ''' The buttons of each kind in order, their texts from the common message keys (as in
    ''' frmMessageCheck); the custom kinds take the texts given. Enter clicks the first button and
    ''' Esc the cancelling one; with OK alone Esc also answers OK.
    ''' </summary>
    Private Sub AddButtons(enmButtons As MessageButtons, strCustomOK As String, strCustomCancel As String, strCustomOther As String)
        Select Case enmButtons
            Case MessageButtons.OKCancel
                Me.AcceptButton = AddButton(GetString(utlMsgBase.Common.ButtonOK), DialogResult.OK)
                Me.CancelButton = AddButton(GetString(utlMsgBase.Common.ButtonCancel), DialogResult.Cancel)
            Case MessageButtons.YesNo
                Me.AcceptButton = AddButton(GetString(utlMsgBase.Common.ButtonYes), DialogResult.Yes)
                AddButton(GetString(utlMsgBase.Common.ButtonNo), DialogResult.No)
            Case MessageButtons.YesNoCancel
                Me.AcceptButton = AddButton(GetString(utlMsgBase.Common.ButtonYes), DialogResult.Yes)
                AddButton(GetString(utlMsgBase.Common.ButtonNo), DialogResult.No)
                Me.CancelButton = AddButton(GetString(utlMsgBase.Common.ButtonCancel), DialogResult.Cancel)
            Case MessageButtons.SaveDontCancel
                Me.AcceptButton = AddButton(GetString(utlMsgBase.Common.ButtonSave), DialogResult.Yes)
                AddButton(GetString(utlMsgBase.Common.ButtonDontSave), DialogResult.No)
                Me.CancelButton = AddButton(GetString(utlMsgBase.Common.ButtonCancel), DialogResult.Cancel)
            Case MessageButtons.RetryCancel
                Me.AcceptButton = AddButton(GetString(utlMsgBase.Common.ButtonRetry), DialogResult.Retry)
                Me.CancelButton = AddButton(GetString(utlMsgBase.Common.ButtonCancel), DialogResult.Cancel)
            Case MessageButtons.AbortRetryIgnore
                Me.AcceptButton = AddButton(GetString(utlMsgBase.Common.ButtonAbort), DialogResult.Abort)
                AddButton(GetString(utlMsgBase.Common.ButtonRetry), DialogResult.Retry)
                AddButton(GetString(utlMsgBase.Common.ButtonIgnore), DialogResult.Ignore)
            Case MessageButtons.CustomOK
                Me.AcceptButton = AddButton(strCustomOK, DialogResult.OK)
                Me.CancelButton = AddButton(GetString(utlMsgBase.Common.ButtonCancel), DialogResult.Cancel)
            Case MessageButtons.CustomOKCustomCancel
                Me.AcceptButton = AddButton(strCustomOK, DialogResult.OK)
                Me.CancelButton = AddButton(strCustomCancel, DialogResult.Cancel)
            Case MessageButtons.YesNoCustomOther
                Me.AcceptButton = AddButton(GetString(utlMsgBase.Common.ButtonYes), DialogResult.Yes)
                Me.CancelButton = AddButton(GetString(utlMsgBase.Common.ButtonNo), DialogResult.No)
                AddButton(strCustomOther, DialogResult.Ignore)
            Case Else
                Me.AcceptButton = AddButton(GetString(utlMsgBase.Common.ButtonOK), DialogResult.OK)
                Me.CancelButton = Me.AcceptButton
        End Select

        If mintCeresLink <> mgrGXStatic.genmCeresLinks.None Then
            Dim btnHelp As Button = AddButton(GetString(utlMsgBase.Common.ButtonHelp), DialogResult.None)
            AddHandler btnHelp.Click, AddressOf HelpButton_Click
        End If
    End Sub

    Private Function AddButton(strText As String, enmDialogResult As DialogResult) As Button
        Dim objButton As New Button

        objButton.Anchor = AnchorStyles.Top
        objButton.Padding = New Padding(10, 0, 10, 0)
        objButton.Font = lblMessage.Font
        objButton.Size = New Size(75, 23)
        objButton.Text = strText
        objButton.TabIndex = Me.tblButtons.Controls.Count
        objButton.AutoSizeMode = AutoSizeMode.GrowOnly
        objButton.AutoSize = True
        objButton.DialogResult = enmDialogResult
        tblButtons.Controls.Add(objButton)

        Return objButton
    End Function

    Private Sub CustomButton_Click(sender As Object, e As EventArgs)
        mintCustomChosen = CInt(CType(sender, Button).Tag)
    End Sub

    Private Sub HelpButton_Click(sender As Object, e As EventArgs)
        utlForm.ShowHelp(mintCeresLink)
    End Sub

#End Region

#Region " Icon "

    Private Sub SetIcon(objImage As Image)
        picIcon.Image = objImage

        ' A taller icon centres the text beside it; otherwise the text is top-aligned.
        If picIcon.Height > lblMessage.Height Then
            lblMessage.Anchor = AnchorStyles.Left
        Else
            lblMessage.Anchor = AnchorStyles.Left Or AnchorStyles.Top
        End If
    End Sub

    Private Sub SetIcon(enmIcon As MessageIcons)
        menmIcon = enmIcon
        ' A failure loading an icon leaves the box without one.
        Try
            Select Case enmIcon
                Case MessageIcons.Asterisk : SetIcon(SystemIcons.Asterisk.ToBitmap)
                Case MessageIcons.Error : SetIcon(SystemIcons.Error.ToBitmap)
                Case MessageIcons.Exclamation : SetIcon(SystemIcons.Exclamation.ToBitmap)
                Case MessageIcons.Hand : SetIcon(SystemIcons.Hand.ToBitmap)
                Case MessageIcons.Information : SetIcon(SystemIcons.Information.ToBitmap)
                Case MessageIcons.Question : SetIcon(SystemIcons.Question.ToBitmap)
                Case MessageIcons.Shield : SetIcon(SystemIcons.Shield.ToBitmap)
                Case MessageIcons.Warning : SetIcon(SystemIcons.Warning.ToBitmap)
                Case MessageIcons.WinLogo : SetIcon(SystemIcons.WinLogo.ToBitmap)
                Case MessageIcons.Success : SetIcon(My.Resources.imgLargeCheck)
            End Select
        Catch
        End Try
    End Sub

#End Region

#Region " Form Events "

    Private Sub frmMessageAutoSize_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing a box that only has OK answers OK, so callers never see Cancel from it.
        If e.CloseReason = CloseReason.UserClosing And menmButtons = MessageButtons.OK And Me.DialogResult = DialogResult.Cancel Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub frmMessageAutoSize_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Select Case menmIcon
                Case MessageIcons.Asterisk : System.Media.SystemSounds.Asterisk.Play()
                Case MessageIcons.Error : System.Media.SystemSounds.Beep.Play()
                Case MessageIcons.Hand : System.Media.SystemSounds.Hand.Play()
                Case MessageIcons.Question : System.Media.SystemSounds.Question.Play()
                Case Else : System.Media.SystemSounds.Exclamation.Play()
            End Select
        Catch
        End Try
    End Sub

#End Region

End Class
