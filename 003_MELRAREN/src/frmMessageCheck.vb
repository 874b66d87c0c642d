' Shows a modal message box with a title, text, an icon, a button row picked from a MessageButtons
' value and a "don't show this" checkbox. Show builds the form, runs ShowDialog, copies the
' checkbox state into blnDismissed and returns the dialog result. Each constructor calls
' InitializeComponent, then Init, then an icon setter, which fills menmButtons and menmIcon.
' CreateParams, FormClosing and Shown read those fields later. Disposing the form asks the main
' screen to refresh.
Imports MELRAREN.utlMsg

Friend Class frmMessageCheck
    Inherits frmBase

    ''' <summary>
    ''' Button set chosen at construction; it decides the window class style and how a user close is
    ''' reported.
    ''' </summary>
    Private menmButtons As MessageButtons = MessageButtons.OK
    ''' <summary>
    ''' Drives which system sound plays on Shown; Custom marks an image supplied by the caller.
    ''' </summary>
    Private menmIcon As MessageIcons = MessageIcons.None

    Sub New(
        strText As String,
        strTitle As String,
        enmButtons As MessageButtons,
        Optional enmIcon As MessageIcons = MessageIcons.Exclamation,
        Optional strCustomOK As String = ""
    )
        InitializeComponent()
        Init(strText, strTitle, enmButtons, strCustomOK)

        SetIcon(enmIcon)
    End Sub

    Sub New(
        strText As String,
        strTitle As String,
        enmButtons As MessageButtons,
        objIcon As Image
    )
        InitializeComponent()
        Init(strText, strTitle, enmButtons)

        menmIcon = MessageIcons.Custom
        SetIcon(objIcon)
    End Sub
    ''' <summary>
    ''' Read when the window handle is created, so it depends on Init having already stored
    ''' menmButtons.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' YesNo and AbortRetryIgnore are the two sets where AddButtons assigns no
            ' CancelButton, and only they get the extra &H200 class style bit.
            If menmButtons = MessageButtons.YesNo Or menmButtons = MessageButtons.AbortRetryIgnore Then
                cp.ClassStyle = cp.ClassStyle Or &H200
            End If
            Return cp
        End Get
    End Property

    Private Sub Init(
        strText As String,
        strTitle As String,
        enmButtons As MessageButtons,
        Optional strCustomOK As String = ""
    )
        menmButtons = enmButtons
        Me.DialogResult = DialogResult.OK

        ' Buttons are added before the text is set. AddButtons also assigns AcceptButton and
        ' CancelButton.
        AddButtons(enmButtons, strCustomOK)

        Me.Text = strTitle
        lblMessage.Text = strText
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog

        chkDontShowThis.Text = GetString(-1711427925, "", "", "")
    End Sub

    Private Sub AddButtons(buttons As MessageButtons, Optional strCustomOK As String = "")
        ' With AddColumns, each added button can claim a new column when the row is full, so
        ' buttons line up left to right in the order they are added.
        tblButtons.GrowStyle = TableLayoutPanelGrowStyle.AddColumns

        Select Case buttons
            Case MessageButtons.OKCancel
                Me.AcceptButton = AddButton(GetString(1882883125, "", "", ""), DialogResult.OK)
                Me.CancelButton = AddButton(GetString(-227292745, "", "", ""), DialogResult.Cancel)
            Case MessageButtons.YesNo
                Me.AcceptButton = AddButton(GetString(254291670, "", "", ""), DialogResult.Yes)
                AddButton(GetString(316799156, "", "", ""), DialogResult.No)
            Case MessageButtons.YesNoCancel
                Me.AcceptButton = AddButton(GetString(254291670, "", "", ""), DialogResult.Yes)
                AddButton(GetString(316799156, "", "", ""), DialogResult.No)
                Me.CancelButton = AddButton(GetString(-227292745, "", "", ""), DialogResult.Cancel)
            Case MessageButtons.SaveDontCancel
                ' Save and Don't Save map to Yes and No, so callers test the same results as for
                ' YesNoCancel.
                Me.AcceptButton = AddButton(GetString(-952164610, "", "", ""), DialogResult.Yes)
                AddButton(GetString(1302991209, "", "", ""), DialogResult.No)
                Me.CancelButton = AddButton(GetString(-227292745, "", "", ""), DialogResult.Cancel)
            Case MessageButtons.RetryCancel
                Me.AcceptButton = AddButton(GetString(-487799279, "", "", ""), DialogResult.Retry)
                Me.CancelButton = AddButton(GetString(-227292745, "", "", ""), DialogResult.Cancel)
            Case MessageButtons.AbortRetryIgnore
                Me.AcceptButton = AddButton(GetString(-1982751341, "", "", ""), DialogResult.Abort)
                AddButton(GetString(-487799279, "", "", ""), DialogResult.Retry)
                AddButton(GetString(485945269, "", "", ""), DialogResult.Ignore)
            Case MessageButtons.CustomOK
                ' The caller's strCustomOK becomes the accept label. With the default empty string
                ' the button has no text.
                Me.AcceptButton = AddButton(strCustomOK, DialogResult.OK)
                Me.CancelButton = AddButton(GetString(-227292745, "", "", ""), DialogResult.Cancel)
            ' Covers OK and any value not listed above. Making the same button both accept and
            ' cancel means Enter and Esc both return OK.
            Case Else
                Me.AcceptButton = AddButton(GetString(1882883125, "", "", ""), DialogResult.OK)
                Me.CancelButton = Me.AcceptButton
        End Select
    End Sub


    Private Function AddButton(strText As String, Optional enmDialogResult As DialogResult = DialogResult.None) As Button
        Dim objButton As New Button

        objButton.Anchor = AnchorStyles.Top
        objButton.Padding = New Padding(10, 0, 10, 0)
        ' Buttons share the message label's font, so they match the dialog text.
        objButton.Font = lblMessage.Font
        objButton.Size = New Size(75, 23)
        objButton.Text = strText
        ' Uses the panel's current column count as the tab index, so the tab order follows the
        ' order of the AddButton calls.
        objButton.TabIndex = Me.tblButtons.ColumnCount
        ' GrowOnly with AutoSize keeps the 75x23 size as a minimum and widens the button for long
        ' labels.
        objButton.AutoSizeMode = AutoSizeMode.GrowOnly
        objButton.AutoSize = True
        objButton.DialogResult = enmDialogResult
        tblButtons.Controls.Add(objButton)

        Return objButton
    End Function

    Private Sub SetIcon(objImage As Image)
        picIcon.Image = objImage

        ' When the icon is taller than the label, anchoring only Left frees the label's vertical
        ' position. Otherwise the label is pinned to the top beside the icon.
        If picIcon.Height > lblMessage.Height Then
            lblMessage.Anchor = AnchorStyles.Left
        Else
            lblMessage.Anchor = AnchorStyles.Left Or AnchorStyles.Top
        End If
    End Sub

    ''' <summary>
    ''' Stores the enum first so the Shown sound matches the request, even if loading the image
    ''' fails.
    ''' </summary>
    Private Sub SetIcon(enmIcon As MessageIcons)
        menmIcon = enmIcon
        ' Any exception while creating the bitmap is swallowed and leaves the icon as set by the
        ' designer. None and Custom match no case and also leave it unchanged.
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

    Public Shared Function Show(
        strText As String,
        ByRef blnDismissed As Boolean,
        strTitle As String,
        enmButtons As MessageButtons,
        enmIcon As MessageIcons,
        strCustomOK As String
    ) As DialogResult
        ' Using disposes the form after the checkbox is read, which also triggers the Disposed
        ' refresh.
        Using f As New frmMessageCheck(strText, strTitle, enmButtons, enmIcon, strCustomOK)
            Dim enmResult As DialogResult = f.ShowDialog
            ' Must run after ShowDialog returns and before disposal, while the checkbox still
            ' holds the user's choice.
            blnDismissed = f.chkDontShowThis.AEValue
            Return enmResult
        End Using
    End Function

    Private Sub frmMessagwDismissable_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        glbSettings.Controller.RefreshMainScreen()
    End Sub

    Private Sub frmMessagwDismissable_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' For an OK-only dialog, closing from the title bar or with Alt+F4 still reports OK to the
        ' caller.
        If e.CloseReason = CloseReason.UserClosing And menmButtons = MessageButtons.OK Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub frmMessagwDismissable_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Select Case menmIcon
                Case MessageIcons.Asterisk : System.Media.SystemSounds.Asterisk.Play()
                ' Error plays the Beep sound. Anything without a case, such as Warning, Success or
                ' Custom, falls to Exclamation.
                Case MessageIcons.Error : System.Media.SystemSounds.Beep.Play()
                Case MessageIcons.Hand : System.Media.SystemSounds.Hand.Play()
                Case MessageIcons.Question : System.Media.SystemSounds.Question.Play()
                Case Else : System.Media.SystemSounds.Exclamation.Play()
            End Select
        Catch
        End Try
    End Sub

End Class
