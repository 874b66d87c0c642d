' Acts as a base form that derived forms set up by calling AESetupBase with themselves. That call
' can apply dialog styling, fixes the minimum size to the designed size and picks a sizable or
' fixed border. It then walks every nested control to initialize them, hook help-message events,
' remember a print-preview button and turn off label mnemonics. F1 and the title-bar help button
' both route help through AEGetHelpParam, and Ctrl+P clicks the remembered print button. When
' AEAutoResizeNoGrids is on, setup builds a utlFormResize object from the special top, left and
' exclude lists, and Resize events are then debounced through a 75 ms timer into AEFormDoResize.
Imports GARDENIA

Friend Class frmBase
    Inherits System.Windows.Forms.Form
    Private mblnInitialized As Boolean = False
    Private mblnAEDialog As Boolean = False
    Private mblnAEAutoResizeNoGrids As Boolean = False
    Private mblnAERememberDialogSize As Boolean = False
    ''' <summary>
    ''' Holds the last print-preview AEButtonSpecial found by AEInitControls; while it is Nothing,
    ''' Ctrl+P does nothing.
    ''' </summary>
    Private btnPrintCtrl As AEButtonSpecial = Nothing

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        mblnAEAutoResizeNoGrids = False
        mblnAEDialog = False
        mblnAERememberDialogSize = False

    End Sub

    ''' <summary>
    ''' Must run after the derived form's controls exist, because AEInitResize takes frm.Size as the
    ''' minimum size and AEInitControls walks the current control tree. AEDialog has to be set
    ''' before this call for dialog styling to apply. Returns True in every case.
    ''' </summary>
    Public Function AESetupBase(ByVal frm As Form) As Boolean
        If AEDialog Then
            AEInitDialog()
        End If
        AEInitResize(frm)
        AEInitControls(frm)
        mblnInitialized = True
        Return True
    End Function

    ''' <summary>
    ''' Turns auto-resize on and runs Resize_Setup now instead of waiting for OnActivated;
    ''' Resize_Setup does its work only once, so later activations add nothing.
    ''' </summary>
    Public Function AESetupResize() As Boolean
        Me.AEAutoResizeNoGrids = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable

        Me.Resize_Setup()

        Return True
    End Function

    ''' <summary>
    ''' The title-bar help button only appears when both the minimize and maximize boxes are hidden,
    ''' which is why all three are set together here.
    ''' </summary>
    Private Function AEInitDialog() As Boolean
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        HelpButton = True
        Return True
    End Function

    Private Sub frmBaseDevX_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Me.DesignMode Then Exit Sub

    End Sub

    Private Sub AEInitResize(ByVal frm As Form)
        Dim blnPositionMaximized As Boolean

        ' The designed size becomes the smallest size the user can shrink to; Resize_Setup later
        ' compares Size with MinimumSize to decide whether a first resize pass is needed.
        frm.MinimumSize = frm.Size
        If mblnAEAutoResizeNoGrids Then
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Else
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        End If

        ' Only non-dialog forms restore a saved position here; Resize_Setup repeats the call and
        ' keeps the maximized flag for frmBase_Shown.
        If Not AEDialog Then
            utlForm.GetPositionNoMaximize(frm, blnPositionMaximized)
        End If
    End Sub

    ''' <summary>
    ''' Recurses depth-first into every child that has children of its own. Handlers are added on
    ''' each call, so running AESetupBase twice would attach ctl_AEHelpMessage twice. If several
    ''' print-preview buttons exist, the last one visited is kept.
    ''' </summary>
    Private Sub AEInitControls(ByVal ctl As Control)
        Dim controlChild As Control
        Dim controlParent As Control
        Dim ctlHelp As IAEHelpMessageControl

        For Each controlChild In ctl.Controls
            'Automatic Toolbar Setup
            If TypeOf controlChild Is IAEInitControl Then
                DirectCast(controlChild, IAEInitControl).AEInitialize()
            End If

            If TypeOf controlChild Is IAEHelpMessageControl Then
                ctlHelp = DirectCast(controlChild, IAEHelpMessageControl)
                AddHandler ctlHelp.AEShowHelpMessage, AddressOf Me.ctl_AEHelpMessage
            End If

            'get Print Preview Button
            If TypeOf controlChild Is GARDENIA.AEButtonSpecial Then
                If DirectCast(controlChild, GARDENIA.AEButtonSpecial).AESpecialType = GARDENIA.AEButtonSpecial.menmSpecialTypes.PrintPreview Then
                    btnPrintCtrl = DirectCast(controlChild, GARDENIA.AEButtonSpecial)
                End If
            End If

            controlParent = controlChild
            ' With mnemonics off, an ampersand in label text is displayed literally instead of
            ' underlining the next character.
            If TypeOf controlParent Is Label Then
                DirectCast(controlParent, Label).UseMnemonic = False
            End If

            If controlChild.Controls.Count > 0 Then
                AEInitControls(controlChild)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Serves every control that raises AEShowHelpMessage; the sender must implement
    ''' IAEHelpMessageControl or the cast throws.
    ''' </summary>
    Private Sub ctl_AEHelpMessage(sender As Object, e As EventArgs)

        utlMsg.ShowMessage(DirectCast(sender, GARDENIA.IAEHelpMessageControl).AEHelpMessage, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)

    End Sub

    Private Sub AEInitFonts(ByVal ctlContainer As Control)
        Dim ctlChild As Control

        For Each ctlChild In ctlContainer.Controls
            ' Only the family changes: a 12pt bold control stays 12pt bold, now drawn in the
            ' form's font family.
            ctlChild.Font() = New Font(Me.Font.FontFamily, ctlChild.Font.Size, ctlChild.Font.Style)
            If ctlChild.Controls.Count > 0 Then
                AEInitFonts(ctlChild)
            End If
        Next ctlChild
    End Sub

    ''' <summary>
    ''' Assigns one ToolTipController to every EditorContainer at any depth; other controls get
    ''' nothing but their children are still visited. AutoPopDelay is in milliseconds, so tips stay
    ''' up for 15 seconds.
    ''' </summary>
    Public Sub AESetupToolTips(ByVal ctlContainer As Control, tip As DevExpress.Utils.ToolTipController)
        Dim ctlChild As Control

        tip.AllowHtmlText = True
        tip.AutoPopDelay = 15000

        For Each ctlChild In ctlContainer.Controls
            If TypeOf ctlChild Is DevExpress.XtraEditors.Container.EditorContainer Then
                DirectCast(ctlChild, DevExpress.XtraEditors.Container.EditorContainer).ToolTipController = tip
            End If

            If ctlChild.Controls.Count > 0 Then
                AESetupToolTips(ctlChild, tip)
            End If
        Next ctlChild
    End Sub

    ''' <summary>
    ''' Checked by AEInitResize for the border style and by Resize_Setup, which builds the resize
    ''' machinery only while this is True.
    ''' </summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.Description("Set to true to use the base form resizing code."), System.ComponentModel.DefaultValue(False)>
    Public Property AEAutoResizeNoGrids() As Boolean
        Get
            Return mblnAEAutoResizeNoGrids
        End Get
        Set(ByVal value As Boolean)
            mblnAEAutoResizeNoGrids = value
        End Set
    End Property

    ''' <summary>
    ''' Read by AESetupBase, AEInitResize, Resize_Setup and Resize_Closing; changing it after those
    ''' have run does not restyle the form.
    ''' </summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.Description("Set to true to use the base form resizing code."), System.ComponentModel.DefaultValue(False)>
    Public Property AEDialog() As Boolean
        Get
            Return mblnAEDialog
        End Get
        Set(ByVal value As Boolean)
            mblnAEDialog = value
        End Set
    End Property

    ''' <summary>
    ''' Takes effect only together with AEDialog: the size is restored in Resize_Setup and saved in
    ''' Resize_Closing.
    ''' </summary>
    <System.ComponentModel.Browsable(True), System.ComponentModel.Description("Set to true to use the base form resizing code."), System.ComponentModel.DefaultValue(False)>
    Public Property AERememberDialogSize() As Boolean
        Get
            Return mblnAERememberDialogSize
        End Get
        Set(ByVal value As Boolean)
            mblnAERememberDialogSize = value
        End Set
    End Property

    ''' <summary>
    ''' This is the form of F1 Help access.
    ''' </summary>
    ''' <param name="sender">Command button.</param>
    ''' <param name="hlpevent"></param>
    ''' <remarks>
    ''' </remarks>
    Public Overridable Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested

        ' Report consoles look up help by their report form name rather than by the form itself.
        If TypeOf Me Is frmReportConsole Then
            utlForm.ShowHelp(DirectCast(Me, frmReportConsole).AEGetReportFormName(), AEGetHelpParam())
        Else
            utlForm.ShowHelp(Me, AEGetHelpParam())
        End If
        hlpevent.Handled = True

    End Sub
    ''' <summary>
    ''' This is the form of F1 Help access.
    ''' </summary>
    ''' <param name="sender">Command button.</param>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' </remarks>
    Public Overridable Sub Form_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked

        utlForm.ShowHelp(Me, AEGetHelpParam())
        ' Cancelling stops the default context-help handling, so a click on the help button opens
        ' help directly.
        e.Cancel = True

    End Sub

    ''' <summary>
    ''' To override for returning Help Parameter
    ''' </summary>
    ''' <returns>Help Parameter</returns>
    ''' <remarks>
    ''' </remarks>
    Public Overridable Function AEGetHelpParam() As String
        ' Default is an empty parameter; derived forms override this to pass a specific help
        ' topic.
        Return String.Empty

    End Function

    ''' <summary>
    ''' The form's KeyDown receives keys pressed in child controls only when KeyPreview is on.
    ''' </summary>
    Private Sub frmBase_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        'special case for CTRL-P
        If e.Control And e.KeyValue = Keys.P Then
            If btnPrintCtrl IsNot Nothing Then
                ' An exception from the print click is swallowed, and e.Handled then stays False.
                Try
                    btnPrintCtrl.PerformClick()
                    e.Handled = True
                Catch ex As Exception
                    'ignore Print failures
                End Try
            End If
        End If
    End Sub

#Region "Form Resize"

    ''' <summary>
    ''' Debounce timer: the first Resize event starts it, and its tick runs AEFormDoResize once.
    ''' </summary>
    Private WithEvents mtimResize As New System.Windows.Forms.Timer
    ''' <summary>
    ''' Raised after each resize pass that completes without error, so derived forms can react.
    ''' </summary>
    Protected Event AEResizeAfterResize()

    'Form Resize State Variables
    '===========================
    Private mblnResizeIsSetup As Boolean = False
    ''' <summary>
    ''' Stays Nothing until Resize_Setup creates it; Resize_IsBeforeInit uses this to accept
    ''' configuration only before that point.
    ''' </summary>
    Private mobjResize As utlFormResize
    Private mblnResizing As Boolean = False
    Private mblnResizeEnabled As Boolean = False
    ''' <summary>
    ''' Copied into the resize object when it is created; later changes have no effect.
    ''' </summary>
    Private mintResizeGridMultiplier As Integer = 1
    ''' <summary>
    ''' Filled by GetPositionNoMaximize in Resize_Setup and read in frmBase_Shown.
    ''' </summary>
    Private mblnResizeShowMaximized As Boolean = False


    'What we're resizing...
    '======================
    Private mlstResizeControlsSpecialTop As New List(Of String)
    ''' <summary>
    ''' Entries are "ParentName-ControlName" keys built by the AEFormResizeAdd methods.
    ''' </summary>
    Private mlstResizeControlsSpecialLeft As New List(Of String)
    Private mlstResizeControlsToExclude As New List(Of String)

    Public ReadOnly Property AEFormIsResizing() As Boolean
        Get
            Return mblnResizing
        End Get
    End Property

    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
        'Call the base class's method so that the event gets fired
        MyBase.OnActivated(e)

        Call Me.Resize_Setup()

    End Sub


    ''' <summary>
    ''' Does nothing unless AEAutoResizeNoGrids is True. If it is False on the first activation, a
    ''' later activation retries, because mblnResizeIsSetup stays False.
    ''' </summary>
    Private Sub Resize_Setup()

        If Not mblnResizeIsSetup Then

            ' Check for resize option
            If mobjResize Is Nothing AndAlso AEAutoResizeNoGrids Then

                'Initialize utility class
                mobjResize = New utlFormResize(Me.Name)
                mobjResize.GridRowHeightMultiplier = mintResizeGridMultiplier
                mobjResize.SetControlsSpecialLeft(mlstResizeControlsSpecialLeft)
                mobjResize.SetControlsSpecialTop(mlstResizeControlsSpecialTop)
                mobjResize.SetControlsToExclude(mlstResizeControlsToExclude)

                ' Captures the designed control sizes as the baseline that later resize passes
                ' scale from.
                mobjResize.GetInitialControlSizesBase(Me)

                AddHandler Me.Closing, AddressOf Resize_Closing
                AddHandler Me.FormClosed, AddressOf Resize_Closed
                AddHandler Me.Resize, AddressOf Resize_Resize
                AddHandler mtimResize.Tick, AddressOf Resize_Timer
                mblnResizeEnabled = True

                'Get column sizes
                If mobjResize.HasGrids Then
                    mobjResize.FillGridColumnHashTable()
                End If

                ' If the size differs from the designed minimum after the position is restored,
                ' controls are scaled once right away rather than waiting for a Resize event.
                If Not AEDialog Then
                    utlForm.GetPositionNoMaximize(Me, mblnResizeShowMaximized)
                    'Check Alignment
                    If Not Me.Size = Me.MinimumSize Then
                        'Fire event to resize form
                        Call Me.AEFormDoResize()
                    End If
                Else
                    If AERememberDialogSize Then
                        utlForm.GetDialogSize(Me)
                    End If
                End If

                ' The timer stays idle until Resize_Resize enables it.
                mtimResize.Interval = 75
                mblnResizeIsSetup = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Disabling first stops Resize events raised during closing from scheduling another pass.
    ''' Dialogs with AERememberDialogSize save their size; all other forms save their position.
    ''' </summary>
    Private Sub Resize_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Me.mblnResizeEnabled = False

        If AERememberDialogSize And AEDialog = True Then
            utlForm.SetDialogSize(Me)
        Else
            utlForm.SetPosition(Me)
        End If

    End Sub

    Private Sub Resize_Closed(ByVal sender As Object, ByVal e As FormClosedEventArgs)

        If Not mobjResize Is Nothing Then

            Try
                RemoveHandler Me.Closing, AddressOf Resize_Closing
                RemoveHandler Me.FormClosed, AddressOf Resize_Closed
                RemoveHandler Me.Resize, AddressOf Resize_Resize
                RemoveHandler mtimResize.Tick, AddressOf Resize_Timer
            Catch

            End Try

        End If

        ' Resize_Closed is only attached after mobjResize is created, so mobjResize is set
        ' whenever this runs.
        mobjResize.Dispose()

        ' With the timer cleared, Resize_Resize exits early for any late Resize event.
        mobjResize = Nothing
        mtimResize = Nothing

    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        MyBase.OnFormClosing(e)

        ' A cancelled close leaves the form open, so resizing goes on.
        If e.Cancel AndAlso mobjResize IsNot Nothing Then
            Me.mblnResizeEnabled = True
        End If
    End Sub

    Private Sub Resize_Resize(ByVal sender As Object, ByVal e As System.EventArgs)

        If Not Me.mblnResizeEnabled Or Me.mtimResize Is Nothing Then Exit Sub

        'We only want form resize to fire once when the first resize of the series occurs. After the first one, any subsequent ones should be ignored because they will be triggered as part of the resize happening in the code. 
        If Not mtimResize.Enabled Then
            mtimResize.Enabled = True
        End If

    End Sub

    Private Sub Resize_Timer(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Stopping the timer first makes each tick a single shot; a new Resize event has to re-arm
        ' it.
        mtimResize.Enabled = False

        Call Me.AEFormDoResize()

    End Sub

    ''' <summary>
    ''' Adds runtime-created controls to resize tracking, but only once Resize_Setup has created the
    ''' resize object; earlier calls are dropped.
    ''' </summary>
    Public Sub AEFormResizeAppendControls(ByVal ctlChild As Control, ByVal ctlParent As Control)

        If Me Is Nothing Then Exit Sub

        If Not mobjResize Is Nothing Then
            mobjResize.AppendControlHashtableBase(ctlChild, ctlParent)
        End If

    End Sub
    Public Sub AEFormResizeAppendControls(ByVal ctl As Control)

        If Me Is Nothing Then Exit Sub

        If Not mobjResize Is Nothing Then
            mobjResize.AppendControlHashtableBase(ctl)
        End If

    End Sub
    Private Function Resize_IsBeforeInit() As Boolean

        If mobjResize Is Nothing Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Honoured only before the resize object exists, so a call such as AEFormSetResizeGridTitle(2)
    ''' must come before the first activation or AESetupResize.
    ''' </summary>
    Public Sub AEFormSetResizeGridTitle(ByVal intMultiplier As Integer)

        If Resize_IsBeforeInit() Then
            mintResizeGridMultiplier = intMultiplier
        End If

    End Sub

    ''' <summary>
    ''' A control txtName inside pnlMain gets the key "pnlMain-txtName". The control must already
    ''' have a parent, or ctl.Parent.Name throws. Calls made after setup are ignored.
    ''' </summary>
    Public Sub AEFormResizeAddTopLeft(ByVal ctl As Control)

        If Resize_IsBeforeInit() Then
            mlstResizeControlsSpecialLeft.Add(ctl.Parent.Name & "-" & ctl.Name)
            mlstResizeControlsSpecialTop.Add(ctl.Parent.Name & "-" & ctl.Name)
        End If

    End Sub
    Public Sub AEFormResizeAddLeft(ByVal ctl As Control)

        If Resize_IsBeforeInit() Then
            mlstResizeControlsSpecialLeft.Add(ctl.Parent.Name & "-" & ctl.Name)
        End If

    End Sub
    Public Sub AEFormResizeAddTop(ByVal ctl As Control)

        If Resize_IsBeforeInit() Then
            mlstResizeControlsSpecialTop.Add(ctl.Parent.Name & "-" & ctl.Name)
        End If

    End Sub
    Public Sub AEFormResizeAddExclude(ByVal ctl As Control)

        If Resize_IsBeforeInit() Then
            mlstResizeControlsToExclude.Add(ctl.Parent.Name & "-" & ctl.Name)
        End If

    End Sub
    ''' <summary>
    ''' RefreshOff and RefreshOn bracket the pass, and mblnResizing exposes it through
    ''' AEFormIsResizing. Finally restores both even if the pass or an AEResizeAfterResize handler
    ''' throws. Such an exception is reported to glbError rather than propagated.
    ''' </summary>
    Public Sub AEFormDoResize()

        If Not mobjResize Is Nothing Then

            Try
                mblnResizing = True
                utlCmn.RefreshOff(Me)

                mobjResize.ResizeFormControls(Me, Nothing)

                RaiseEvent AEResizeAfterResize()
            Catch objException As Exception
                Call glbError.SetError(objException, -1, "", "", "")
            Finally
                utlCmn.RefreshOn(Me)
                mblnResizing = False
            End Try

        End If

    End Sub
#End Region

    ''' <summary>
    ''' Applies the maximized state captured in Resize_Setup; for dialogs and forms without
    ''' auto-resize the flag stays False.
    ''' </summary>
    Private Sub frmBase_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        If mblnResizeShowMaximized Then
            Me.WindowState = FormWindowState.Maximized
        End If

    End Sub
End Class
