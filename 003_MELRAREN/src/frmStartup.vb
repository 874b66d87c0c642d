''' <summary>
''' Startup dialog that records which start choice the user picked and then closes itself, leaving
''' the caller to read Action and RecentFileName. InitializeForm sets the border, localized
''' captions, French layout offsets, button images and activation link. The Load handler fills up to
''' five recent-file buttons from prxFinance. Every button click stores an action and closes the
''' form, and Form_Closing always sets DialogResult to OK, so the choice is carried only by Action.
''' </summary>
Friend Class frmStartup
    Inherits MELRAREN.frmBase
    Implements MELRAREN.IAEForm
    Public Enum enmAction
        intNew
        intOpen
        intExit
        intSample
        intRestore
        intConvert
        intRecent
    End Enum
    ''' <summary>
    ''' Starts as intExit so that closing by the Exit button or the title bar, neither of which sets
    ''' a value, reports Exit.
    ''' </summary>
    Private menmAction As enmAction = enmAction.intExit
    ''' <summary>
    ''' Set only together with intRecent and holds the full path copied from the clicked button's
    ''' Tag.
    ''' </summary>
    Private mstrRecentFileName As String = String.Empty
    Public ReadOnly Property Action() As enmAction
        Get
            Return menmAction
        End Get
    End Property
    Public ReadOnly Property RecentFileName() As String
        Get
            Return mstrRecentFileName
        End Get
    End Property
    ''' <summary>
    ''' Any exception in setup is logged through glbError and the method returns False instead of
    ''' throwing.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            'Any application initialization
            AESetupBase(Me)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            SetGuiStrings()
            ' For French, each of the seven controls moves down 6 pixels from its current spot, so
            ' a second call would shift them again.
            If glbCulture.IsFrench Then
                btnConvert.Location = New Point(btnConvert.Location.X, btnConvert.Location.Y + 6)
                lblRecent.Location = New Point(lblRecent.Location.X, lblRecent.Location.Y + 6)
                btnRecent1.Location = New Point(btnRecent1.Location.X, btnRecent1.Location.Y + 6)
                btnRecent2.Location = New Point(btnRecent2.Location.X, btnRecent2.Location.Y + 6)
                btnRecent3.Location = New Point(btnRecent3.Location.X, btnRecent3.Location.Y + 6)
                btnRecent4.Location = New Point(btnRecent4.Location.X, btnRecent4.Location.Y + 6)
                btnRecent5.Location = New Point(btnRecent5.Location.X, btnRecent5.Location.Y + 6)
            End If
            btnOpen.ImageIndex = 0
            btnNew.ImageIndex = 1
            btnSample.ImageIndex = 2
            btnRestore.ImageIndex = 3
            btnConvert.ImageIndex = 4
            ' The activation link shows only while the product is not activated.
            If mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated Then
                lnkActivate.Visible = True
            Else
                lnkActivate.Visible = False
            End If
            lnkActivate.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
            Return True
        Catch ex As Exception
            glbError.SetError(ex, -1092695134, Me.Name, "", "")   'GENERIC Error Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Each caption is looked up by a numeric message key, with empty strings for the three extra
    ''' arguments.
    ''' </summary>
    Private Sub SetGuiStrings()
        Me.Text = utlMsg.Title()
        lblStart.Text = utlMsg.GetString(2129652902, "", "", "")
        lblRecent.Text = utlMsg.GetString(-73290141, "", "", "")
        btnOpen.Text = utlMsg.GetString(-400696840, "", "", "")
        btnNew.Text = utlMsg.GetString(695939506, "", "", "")
        btnRestore.Text = utlMsg.GetString(687349438, "", "", "")
        btnSample.Text = utlMsg.GetString(1470327422, "", "", "")
        btnConvert.Text = utlMsg.GetString(226573741, "", "", "")
        btnExit.Text = utlMsg.GetString(-10967132, "", "", "")
        lnkActivate.agxText = utlMsg.GetString(-986628122, "", "", "")
    End Sub
    ''' <summary>
    ''' Every close sets OK, whatever the route, so DialogResult cannot tell Exit from the other
    ''' choices.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Me.DialogResult = DialogResult.OK
    End Sub
    ''' <summary>
    ''' One handler serves all buttons: btnExit raises the standard Click, the others raise
    ''' agxClick. btnExit matches no Case, so Action stays at its initial intExit before Close runs.
    ''' </summary>
    Private Sub menu_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles btnOpen.agxClick, btnNew.agxClick, btnExit.Click, btnRestore.agxClick, _
    btnSample.agxClick, btnConvert.agxClick, btnRecent1.agxClick, btnRecent2.agxClick, btnRecent3.agxClick, _
    btnRecent4.agxClick, btnRecent5.agxClick
        Select Case True
            Case sender Is btnNew
                menmAction = enmAction.intNew
            Case sender Is btnOpen
                menmAction = enmAction.intOpen
            Case sender Is btnSample
                menmAction = enmAction.intSample
            Case sender Is btnRestore
                menmAction = enmAction.intRestore
            Case sender Is btnConvert
                menmAction = enmAction.intConvert
            Case sender Is btnRecent1
                menmAction = enmAction.intRecent
                ' The Tag was filled with the full path by SetMostRecentFilesMenu, not with the
                ' shown file name.
                mstrRecentFileName = btnRecent1.Tag.ToString
            Case sender Is btnRecent2
                menmAction = enmAction.intRecent
                mstrRecentFileName = btnRecent2.Tag.ToString
            Case sender Is btnRecent3
                menmAction = enmAction.intRecent
                mstrRecentFileName = btnRecent3.Tag.ToString
            Case sender Is btnRecent4
                menmAction = enmAction.intRecent
                mstrRecentFileName = btnRecent4.Tag.ToString
            Case sender Is btnRecent5
                menmAction = enmAction.intRecent
                mstrRecentFileName = btnRecent5.Tag.ToString
        End Select
        Me.Close()
    End Sub

    Private Sub frmStartup_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetMostRecentFilesMenu()
    End Sub
    ''' <summary>
    ''' List entry i goes to button i, and buttons past the list are hidden. For example, with 3
    ''' files, buttons 1 to 3 show names and buttons 4 and 5 are hidden; with an empty list the
    ''' first loop does not run and all five are hidden.
    ''' </summary>
    Private Sub SetMostRecentFilesMenu()
        'We are going to process these like finance SMRU...

        Dim arrRecentFiles As List(Of String)
        Dim btnButtons() As C1.Win.C1Input.C1Button = {btnRecent1, btnRecent2, btnRecent3, btnRecent4, btnRecent5}
        Dim intIndex As Integer


        arrRecentFiles = prxFinance.GetMostRecentlyUsedFiles()
        For intIndex = 0 To arrRecentFiles.Count - 1 'We don't care here about larger arrays
            ' FileInfo splits out the bare name for the caption, while the tooltip shows the full
            ' path.
            Dim fnfoFile As New System.IO.FileInfo(arrRecentFiles(intIndex).ToString)
            btnButtons(intIndex).Visible = True
            btnButtons(intIndex).Enabled = True
            btnButtons(intIndex).Text = fnfoFile.Name  'This will show only the name of the file
            btnButtons(intIndex).Tag = arrRecentFiles(intIndex).ToString  'Now we have access to it when the click event is raised for each button
            'place file name with full path as tooltip
            stpTips.SetToolTip(btnButtons(intIndex), fnfoFile.ToString)

        Next

        ' Starts at the first button not given a file, so only unused buttons are hidden.
        For intIndex = arrRecentFiles.Count To btnButtons.Count - 1
            btnButtons(intIndex).Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Broadcasts an activate message; this form does not itself change the link's visibility
    ''' afterwards.
    ''' </summary>
    Private Sub lnkActivate_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkActivate.LinkClicked
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iActivate)
    End Sub
End Class
