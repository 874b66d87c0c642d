Imports GARDENIA

''' <summary>
''' The base of the forms built on DevExpress editors: frmBase's set-up, help and resizing on an
''' XtraForm.
''' </summary>
Friend Class frmBaseDevX
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Declarations"

    Private mblnAEDialog As Boolean = False
    Private mblnAEDarkness As Boolean = False
    Private mcolBeforeDarkness As Color
    Private mobjResize As utlFormResize
    Private mblnResizeShowMaximized As Boolean = False

    ''' <summary>
    ''' The back colours of a form that can be edited and of one locked while another edit is open.
    ''' </summary>
    Protected mcolEnabled As Color = SystemColors.Control
    Protected mcolDisabled As Color = ControlPaint.Dark(SystemColors.Control, 0.1!)
    ''' <summary>
    ''' The skin colour that marks highlighted rows.
    ''' </summary>
    Protected Const mcstrSkinCustomPropertyHighlight As String = "Highlight"

#End Region

    Public Sub New()
        MyBase.New()

        Me.KeyPreview = True
    End Sub

#Region "Properties"

    <System.ComponentModel.Browsable(True), System.ComponentModel.Description("Set to true to show the form as a dialog."), System.ComponentModel.DefaultValue(False)>
    Public Property AEDialog() As Boolean
        Get
            Return mblnAEDialog
        End Get
        Set(ByVal value As Boolean)
            mblnAEDialog = value
        End Set
    End Property

    ''' <summary>
    ''' Darkens the form while it waits on a dialog it opened; False gives back the colour it had.
    ''' </summary>
    Public Property AEDarkness() As Boolean
        Get
            Return mblnAEDarkness
        End Get
        Set(ByVal value As Boolean)
            If value = mblnAEDarkness Then Exit Property
            mblnAEDarkness = value
            If value Then
                mcolBeforeDarkness = Me.BackColor
                Me.BackColor = ControlPaint.Dark(mcolBeforeDarkness, 0.1!)
            Else
                Me.BackColor = mcolBeforeDarkness
            End If
        End Set
    End Property

#End Region

#Region "Set-up"

    ''' <summary>
    ''' As frmBase.AESetupBase: dialog settings, the designed size as the least size, the stored
    ''' position, and the help messages of the controls. Call it once.
    ''' </summary>
    Public Function AESetupBase(ByVal frm As Form) As Boolean
        Dim blnPositionMaximized As Boolean

        If AEDialog Then
            StartPosition = FormStartPosition.CenterParent
            MaximizeBox = False
            MinimizeBox = False
            HelpButton = True
        End If

        frm.MinimumSize = frm.Size
        If Not AEDialog Then utlForm.GetPositionNoMaximize(frm, blnPositionMaximized)

        AEInitControls(frm)

        Return True
    End Function

    ''' <summary>
    ''' Makes the form sizable, its controls following its size as frmBase's AEAutoResizeNoGrids
    ''' does; the position is stored when it closes.
    ''' </summary>
    Public Sub AEResizeInitialize()
        If mobjResize IsNot Nothing Then Exit Sub

        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable

        mobjResize = New utlFormResize(Me.Name)
        mobjResize.GetInitialControlSizesBase(Me)
        If mobjResize.HasGrids Then mobjResize.FillGridColumnHashTable()

        If Not AEDialog Then utlForm.GetPositionNoMaximize(Me, mblnResizeShowMaximized)
        If Me.Size <> Me.MinimumSize Then mobjResize.ResizeFormControls(Me, Nothing)

        AddHandler Me.Resize, AddressOf Resize_Resize
        AddHandler Me.Closing, AddressOf Resize_Closing
    End Sub

    Private Sub AEInitControls(ByVal ctl As Control)
        For Each controlChild As Control In ctl.Controls
            If TypeOf controlChild Is IAEInitControl Then
                DirectCast(controlChild, IAEInitControl).AEInitialize()
            End If

            If TypeOf controlChild Is IAEHelpMessageControl Then
                AddHandler DirectCast(controlChild, IAEHelpMessageControl).AEShowHelpMessage, AddressOf Me.ctl_AEHelpMessage
            End If

            If controlChild.Controls.Count > 0 Then AEInitControls(controlChild)
        Next
    End Sub

    Private Sub ctl_AEHelpMessage(sender As Object, e As EventArgs)
        utlMsg.ShowMessage(DirectCast(sender, IAEHelpMessageControl).AEHelpMessage, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
    End Sub

#End Region

#Region "Help"

    Public Overridable Sub Form_HelpRequested(ByVal sender As Object, ByVal hlpevent As System.Windows.Forms.HelpEventArgs) Handles Me.HelpRequested
        utlForm.ShowHelp(Me, AEGetHelpParam())
        hlpevent.Handled = True
    End Sub

    Public Overridable Sub Form_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        utlForm.ShowHelp(Me, AEGetHelpParam())
    End Sub

    ''' <summary>
    ''' To override for returning Help Parameter
    ''' </summary>
    Public Overridable Function AEGetHelpParam() As String
        Return String.Empty
    End Function

#End Region

#Region "Form Resize"

    Private Sub Resize_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        If mobjResize Is Nothing OrElse Me.WindowState = FormWindowState.Minimized Then Exit Sub

        Try
            utlCmn.RefreshOff(Me)
            mobjResize.ResizeFormControls(Me, Nothing)
        Catch objException As Exception
            Call glbError.SetError(objException, -1, "", "", "")
        Finally
            utlCmn.RefreshOn(Me)
        End Try
    End Sub

    Private Sub Resize_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        RemoveHandler Me.Resize, AddressOf Resize_Resize
        RemoveHandler Me.Closing, AddressOf Resize_Closing

        If Not AEDialog Then utlForm.SetPosition(Me)

        mobjResize.Dispose()
        mobjResize = Nothing
    End Sub

    Private Sub frmBaseDevX_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If mblnResizeShowMaximized Then Me.WindowState = FormWindowState.Maximized
    End Sub

#End Region

End Class
